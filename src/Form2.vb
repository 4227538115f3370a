' Lets the user pick a folder, then walks it and every subfolder, rewriting each .mcfunction file
' so that the three coordinates following a user-given text are shifted by offsets typed into
' three text boxes. Button1 stores the chosen path in LinkLabel1, which Button2 reads before
' calling the recursive Edit. Edit adds to the form-level count, which Button2 resets first and
' reports afterwards.
Imports System.IO
Imports System.ComponentModel
Public Class Form2
    ''' <summary>
    ''' Running total of lines read across all files in one run, not only of the lines that were
    ''' changed.
    ''' </summary>
    Dim count As Long
    Private Sub Form2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing this form also closes Form1.
        Form1.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            LinkLabel1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub LinkLabel1_Click(sender As Object, e As EventArgs) Handles LinkLabel1.Click
        Process.Start("explorer.exe", LinkLabel1.Text)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Msg As MsgBoxResult
        If LinkLabel1.Text = "" Then
            MsgBox("请先选择functions文件夹")
            Exit Sub
        End If
        ' Files are overwritten in place, so the run only goes ahead when the user confirms with
        ' OK.
        Msg = MsgBox("为了防止程序故障，请先备份文件", MsgBoxStyle.OkCancel, "警告")
        If Msg = MsgBoxResult.Ok Then
            count = 0
            Edit(New DirectoryInfo(LinkLabel1.Text + "\"))
            MsgBox("运行完成,总共" + CStr(count) + "条指令")
        End If
    End Sub
    Sub Edit(DirectorySrc As DirectoryInfo)
        Dim fileLines(999999) As String
        Dim txtreader As StreamReader
        Dim txtwriter As StreamWriter
        Dim row As Long
        Dim fileSrc As FileInfo
        Dim Temp As String
        Dim curr_X As String
        Dim curr_Y As String
        Dim curr_Z As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim tar As String
        tar = TextBox1.Text
        For Each fileSrc In DirectorySrc.GetFiles()
            ' Takes the last 11 characters of the full path, the length of ".mcfunction", so only
            ' files with that ending are rewritten.
            If Mid(fileSrc.FullName, Len(fileSrc.FullName) - 10) = ".mcfunction" Then
                txtreader = New StreamReader(fileSrc.FullName)
                ' The buffer is reused for every file. Row restarts so that only this file's
                ' lines, stored from index 1, are written back.
                row = 0
                Do While Not txtreader.EndOfStream
                    count += 1
                    row += 1
                    fileLines(row) = txtreader.ReadLine
                Loop
                txtreader.Close()
                For i = 1 To row Step 1
                    For j = 1 To Len(fileLines(i)) Step 1
                        ' Only the first match in a line is handled, because Exit For leaves the
                        ' scan after rewriting it.
                        If tar <> "" AndAlso (Mid(fileLines(i), j, Len(tar))) = tar Then
                            ' Keeps everything through the target plus the one character after it.
                            ' For example, with target "tp @s", line "tp @s 10 ~ 5 facing" and
                            ' offsets 1, 2, 3, Temp is "tp @s ", the tokens are 10, ~ and 5, and
                            ' the line becomes "tp @s 11 ~ 8 facing".
                            Temp = Mid(fileLines(i), 1, j + Len(tar))
                            k = j + Len(tar) + 1
                            While k <= Len(fileLines(i)) AndAlso Not Mid(fileLines(i), k, 1) = " "
                                k += 1
                            End While
                            ' Each coordinate runs up to the next space; one that is not a number,
                            ' such as ~ or ^, is kept as it stands.
                            curr_X = Mid(fileLines(i), j + Len(tar) + 1, k - (j + Len(tar) + 1))
                            j = k + 1
                            While j <= Len(fileLines(i)) AndAlso Not Mid(fileLines(i), j, 1) = " "
                                j += 1
                            End While
                            curr_Y = Mid(fileLines(i), k + 1, j - (k + 1))
                            k = j + 1
                            While k <= Len(fileLines(i)) AndAlso Not Mid(fileLines(i), k, 1) = " "
                                k += 1
                            End While
                            curr_Z = Mid(fileLines(i), j + 1, k - (j + 1))
                            ' A numeric value is shifted, converted through Single and stored back
                            ' as text.
                            If IsNumeric(curr_X) Then curr_X = CSng(Val(curr_X) + Val(TextBox2.Text))
                            If IsNumeric(curr_Y) Then curr_Y = CSng(Val(curr_Y) + Val(TextBox3.Text))
                            If IsNumeric(curr_Z) Then curr_Z = CSng(Val(curr_Z) + Val(TextBox4.Text))
                            Temp += curr_X & " " & curr_Y & " " & curr_Z & " " & Mid(fileLines(i), k + 1)
                            fileLines(i) = Temp
                            Exit For
                        End If
                    Next
                Next
                ' Overwrites the file with the edited lines.
                txtwriter = New StreamWriter(fileSrc.FullName)
                For i = 1 To row Step 1
                    txtwriter.WriteLine(fileLines(i))
                Next
                txtwriter.Flush()
                txtwriter.Close()
            End If
        Next fileSrc
        ' Recurses into subfolders after the files of this folder are done.
        For Each DirectoryI In DirectorySrc.GetDirectories()
            Edit(DirectoryI)
        Next DirectoryI
    End Sub
End Class
