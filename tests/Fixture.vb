<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Fixture
    ''' <summary>
    ''' A new working directory with a copy of the shipped dat/ and the given memo.txt and
    ''' yotei.txt, and new default forms, as at a fresh start. Returns the dat folder.
    ''' </summary>
    Function Fresh(Optional memo As String = "", Optional yotei As String = "") As String
        Dim dat As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "dat")
        Directory.CreateDirectory(dat)
        For Each f In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dat"))
            File.Copy(f, Path.Combine(dat, Path.GetFileName(f)))
        Next
        File.WriteAllText(Path.Combine(dat, "memo.txt"), memo)
        File.WriteAllText(Path.Combine(dat, "yotei.txt"), yotei)
        Environment.CurrentDirectory = Path.GetDirectoryName(dat)
        My.Forms.FmMsct = Nothing
        My.Forms.FmYoteiW = Nothing
        My.Forms.FmKeikoku = Nothing
        My.Forms.FmSet = Nothing
        Return dat
    End Function

    ''' <summary>Raises a control's event the way a user's mouse does, e.g. "OnClick".</summary>
    Sub Raise(c As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Each row of a grid but its new-row, as "cell|cell|cell".</summary>
    Function RowsOf(g As DataGridView) As String()
        Return (From r As DataGridViewRow In g.Rows Where Not r.IsNewRow
                Select String.Join("|", From c As DataGridViewCell In r.Cells Select CStr(c.Value))).ToArray()
    End Function

    ''' <summary>Runs the message loop until the condition holds, for five seconds at most.</summary>
    Function Pump(done As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(5)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return done()
    End Function
End Module
