' Saves a ListBox's items to dat\memo.txt under the current directory and loads them back. Items
' are written one per line in the system default encoding, and loading appends each non-empty line
' to a ListBox. Any error is shown in a message box instead of being thrown.
Imports System
Imports System.IO
Imports System.Windows.Forms
Public Class ListSaveLoad

    Public Sub Save(list As ListBox)
        Dim dir As String
        dir = My.Computer.FileSystem.CurrentDirectory '書き込みディレクトリ
        Dim fName As String
        fName = dir & "\dat\memo.txt" 'ファイル名指定
        Try
            ' The False argument overwrites the file. Each item is written as its ToString text.
            Dim sw As StreamWriter = New StreamWriter(fName, False, System.Text.Encoding.Default)
            For i As Integer = 0 To list.Items.Count - 1
                sw.WriteLine(list.Items(i))
            Next
            sw.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Public Sub Load(list As ListBox)
        Dim dir As String
        dir = My.Computer.FileSystem.CurrentDirectory 'ディレクトリ名
        Dim fName As String
        fName = dir & "\dat\memo.txt" 'ファイル名指定
        Try
            Dim line As String
            Dim sr As StreamReader = New StreamReader(fName, System.Text.Encoding.Default)
            While True
                line = sr.ReadLine()
                If line Is Nothing Then
                    Exit While
                Else
                    ' Blank lines are skipped, and items already in the list are kept, so loading
                    ' twice doubles the list.
                    If line <> "" Then
                        list.Items.Add(line)
                    End If
                End If
            End While
            sr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
End Class
