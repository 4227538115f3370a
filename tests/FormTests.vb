Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports 绝对坐标修改器

Public Class FormTests
    Implements IDisposable

    <Fact>
    Public Sub StartShowsForm2AndClosingItClosesForm1()
        Dim form1 = 绝对坐标修改器.My.Forms.Form1
        form1.Show()
        ' Pumps the message queue so the Shown handler runs and swaps the forms before the
        ' visibility checks.
        Application.DoEvents()
        Assert.True(绝对坐标修改器.My.Forms.Form2.Visible)
        Assert.False(form1.Visible)
        绝对坐标修改器.My.Forms.Form2.Close()
        Assert.True(form1.IsDisposed)
    End Sub

    ''' <summary>
    ''' Random temp folder; xUnit builds one class instance per test and calls Dispose afterwards,
    ''' so each test gets its own folder.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Guarded because tests that never call Write never create the folder.
        If Directory.Exists(root) Then Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' Creates missing parent folders such as "sub" first, then returns the full path for reading
    ''' back.
    ''' </summary>
    Private Function Write(name As String, ParamArray lines() As String) As String
        Dim file = Path.Combine(root, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        System.IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    Private Sub EditRoot()
        Dim form As New Form2
        ' The expected results show TextBox2 as the X offset and TextBox4 as the Z offset: 1 2 3
        ' becomes 11 2 -2, and Y stays.
        form.TextBox2.Text = "10"
        form.TextBox4.Text = "-5"
        form.Edit(New DirectoryInfo(root))
    End Sub

    <Fact>
    Public Sub EditShiftsCoordinatesInFolderAndSubfolders()
        Dim a = Write("a.mcfunction", "execute positioned 1 2 3 run say a")
        ' Decimals and negatives shift too: 1.5 becomes 11.5, -3 becomes -8.
        Dim b = Write(Path.Combine("sub", "b.mcfunction"), "execute positioned 1.5 64 -3 run tp @s ~ ~ ~")
        EditRoot()
        Assert.Equal({"execute positioned 11 2 -2 run say a"}, System.IO.File.ReadAllLines(a))
        Assert.Equal({"execute positioned 11.5 64 -8 run tp @s ~ ~ ~"}, System.IO.File.ReadAllLines(b))
    End Sub

    <Fact>
    Public Sub EditShiftsOnlyFirstKeywordOfMcfunctionFiles()
        ' Only the first positioned per line changes; ~ and ^ coordinates and "as @s" stay, while
        ' 5 ~ 10 becomes 15 ~ 5.
        Dim a = Write("a.mcfunction", "execute positioned 1 2 3 positioned 4 5 6 run say a", "say hello",
                      "execute positioned ~ ~1 ^ run say b", "execute positioned as @s run say c", "execute positioned 5 ~ 10 run say d")
        ' Files are matched by the exact lowercase .mcfunction extension, so these two stay
        ' untouched.
        Dim c = Write("c.mcfunction.txt", "execute positioned 1 2 3 run say c")
        Dim d = Write("d.MCFUNCTION", "execute positioned 1 2 3 run say d")
        EditRoot()
        Assert.Equal({"execute positioned 11 2 -2 positioned 4 5 6 run say a", "say hello",
                      "execute positioned ~ ~1 ^ run say b", "execute positioned as @s run say c", "execute positioned 15 ~ 5 run say d"},
                     System.IO.File.ReadAllLines(a))
        Assert.Equal({"execute positioned 1 2 3 run say c"}, System.IO.File.ReadAllLines(c))
        Assert.Equal({"execute positioned 1 2 3 run say d"}, System.IO.File.ReadAllLines(d))
    End Sub

    <Fact>
    Public Sub StartWithoutChosenFolderAsksForOneInsteadOfWalkingTheDrive()
        Dim form As New Form2
        form.Show()
        Dim titles As New List(Of String)
        ' PerformClick blocks while a modal dialog is open, so this timer records that dialog's
        ' title and cancels it to let the click return.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each shown As Form In Application.OpenForms
                                        If shown.Modal Then
                                            titles.Add(shown.Text)
                                            shown.DialogResult = DialogResult.Cancel
                                            Exit For
                                        End If
                                    Next
                                End Sub
        answer.Start()
        form.Button2.PerformClick()
        answer.Stop()
        form.Close()
        ' Exactly one dialog must appear, and it must not be the "警告" one.
        Assert.Equal(1, titles.Count)
        Assert.NotEqual("警告", titles(0))
    End Sub
End Class
