' Keeps a list of notes in FmYoteiW.listMemo and saves it through the inherited Save after each
' add or delete. The two buttons assigned through AddButton and DelButton both raise AddDlMemo,
' which picks the action by sender. ListtoText shows one note at a time: MemoNo advances on each
' call and wraps back to the first note.
Partial Public Class Memo
    Inherits ListSaveLoad

    Public MemoNo As Integer = 0

    ''' <summary>
    ''' WithEvents makes assigning a button here attach its Click to AddDlMemo; replacing it
    ''' detaches the old button.
    ''' </summary>
    Private WithEvents EvAddMemo As Button
    Private WithEvents EvDelMemo As Button

    Public Property AddButton() As Button
        Get
            Return EvAddMemo
        End Get
        Set(ByVal v As Button)
            EvAddMemo = v
        End Set
    End Property

    Public Property DelButton() As Button
        Get
            Return EvDelMemo
        End Get
        Set(ByVal v As Button)
            EvDelMemo = v
        End Set
    End Property


    Public Sub AddMemo(ByVal f As TextBox, ByVal t As ListBox)
        If f.Text = Nothing Then
            Return
        End If
        Dim text As String
        ' Line breaks, CR LF or LF alone, become ";;" so each note stays one list item; ListtoText
        ' turns them back.
        text = f.Text.Replace(vbCrLf, ";;").Replace(vbLf, ";;")
        t.Items.Add(text)
        f.Clear()

        Save(FmYoteiW.listMemo)
    End Sub

    Public Sub DelMemo(ByVal l As ListBox, ByVal i As Integer)
        ' SelectedIndex is -1 when nothing is selected, so nothing is removed or saved.
        If i < 0 Then
            Return
        End If
        FmYoteiW.listMemo.Items.RemoveAt(i)

        Save(FmYoteiW.listMemo)
    End Sub

    Public Sub AddDlMemo(ByVal sender As Object, ByVal e As EventArgs) Handles EvAddMemo.Click, EvDelMemo.Click
        If sender Is EvAddMemo Then
            AddMemo(FmYoteiW.txtMemo, FmYoteiW.listMemo)
        End If
        If sender Is EvDelMemo Then
            DelMemo(FmYoteiW.listMemo, FmYoteiW.listMemo.SelectedIndex)
        End If
    End Sub

    Public Sub SaveMemo(ByVal sender As Object)
        Dim curdir As String = My.Computer.FileSystem.CurrentDirectory
        Dim datpath As String = curdir & "\dat\memo.txt"
    End Sub

    Public Sub ListtoText(ByVal fromObj As ListBox, ByVal toObj As TextBox)
        If fromObj.Items.Count = 0 Then
            Return
        End If
        If MemoNo < 0 Then
            MemoNo = 0
        End If
        ' With 3 notes and MemoNo 3, this resets to 0, shows the first note with "1/3", then
        ' MemoNo becomes 1.
        If MemoNo > fromObj.Items.Count - 1 Then
            MemoNo = 0
        End If
        Dim v As String = fromObj.Items(MemoNo).Replace(";;", vbCrLf)
        toObj.Text = v & vbCrLf & CStr(MemoNo + 1) & "/" & CStr(FmYoteiW.listMemo.Items.Count)
        MemoNo += 1
    End Sub


End Class
