''' <summary>
''' Exercises opening pictures and .map files, saving with Save and Save As, the file error
''' messages, opening a map given on the command line, and the path helpers. MapFile writes a header
''' line, a second line, a SOURCE FILE line naming the picture, and then one tab-separated row for
''' each region. Dialogs are answered through Ui: Choose types a path into a file dialog, and Reply
''' answers a message box.
''' </summary>
Public Class FileTests
    <Fact>
    Sub NewImageMapOpensThePictureWithItsSize()
        Dim main = StartMain()
        Dim source = Picture()
        ' With no map open, New goes straight to the open dialog.
        Run(Sub() main.mnuNew.PerformClick(), Choose(source))
        Assert.Equal("120x80 pixels", main.statPnlImageDimensions.Text)
        Assert.Equal(source, main.ImageFileLocation)
        Assert.True(main.mnuMapping.Visible)
        Assert.True(main.btnSave.Enabled)
    End Sub

    <Fact>
    Sub OpenReadsEveryRegionAndTheSourcePicture()
        Dim main = StartMain()
        Dim map = MapFile()
        ' The picture comes from the SOURCE FILE line; the title shows the map's path and the
        ' freshly read map is not dirty.
        Run(Sub() main.mnuOpen.PerformClick(), Choose(map))
        Assert.Equal({"elli|10,20,50,60,|Sun|sun.html|The sun|_blank", "rect|60,10,100,40,|Box|||", "poly|5,5,30,5,20,30,5,5,|Tri|tri.html||_self"}, Rows(main))
        Assert.Equal({"Sun", "Box", "Tri"}, main.cboShape.Items.Cast(Of String)())
        Assert.Equal(0, main.cboShape.SelectedIndex)
        Assert.Equal("Sun", main.txtTagName.Text)
        Assert.Equal(IO.Path.Combine(IO.Path.GetDirectoryName(map), "picture.png"), main.ImageFileLocation)
        Assert.Equal("Imagination Image Map Editor - [" & map & "]", main.Text)
        Assert.False(main.boolDirty)
    End Sub

    <Fact>
    Sub WrongHeaderOrMissingFileIsNotLoaded()
        Dim main = StartMain()
        Dim wrong = IO.Path.Combine(NewFolder(), "notes.map")
        ' The first line is not the map header, so the file is refused with a message that is
        ' answered No.
        IO.File.WriteAllText(wrong, "Some other file" & vbCrLf & "line two" & vbCrLf & "line three" & vbCrLf & "a line that is long enough" & vbCrLf)
        Dim map = MapFile()
        Run(Sub() main.OpenImageFile(wrong), Reply(DialogResult.No))
        Assert.Contains("is not supported by this version", Messages.Single())
        Assert.Empty(main.lstMapProperties.Items)
        Assert.Equal("Imagination Image Map Editor", main.Text)
        Run(Sub() main.OpenImageFile(IO.Path.Combine(NewFolder(), "missing.png")), Reply(DialogResult.OK))
        Assert.Equal("The requested image file could not be found.", Messages.Single())
        Assert.False(main.pnlPicture.Visible)
        ' The message for too many open files returns to its caller
        Run(Sub() GeneralFileError(67), Reply(DialogResult.OK))
        Assert.StartsWith("There are too many files open.", Messages.Single())
        ' A good file opened afterwards is read from its own start
        Run(Sub() main.OpenImageFile(map))
        Assert.Equal(3, main.lstMapProperties.Items.Count)
    End Sub

    <Fact>
    Sub MapGivenOnTheCommandLineIsOpenedAtStart()
        Dim map = MapFile()
        ' The built program runs as its own process under mono, with the map path as its only
        ' argument.
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Imagination.exe") & """ """ & map & """") With {.UseShellExecute = False}
        ' A fresh evaluation for the program
        start.EnvironmentVariables("HOME") = NewFolder()
        Using program = Process.Start(start)
            Try
                ' Continue the evaluation (Alt+C), then wait for the map's folder in the main window's title
                Assert.Equal(0, Xdotool("search --sync --limit 1 --name ""Evaluation Version"" windowfocus --sync"))
                Assert.Equal(0, Xdotool("key alt+c"))
                Assert.Equal(0, Xdotool("search --sync --name " & IO.Path.GetFileName(IO.Path.GetDirectoryName(map))))
            Finally
                ' Killing the process in Finally keeps a failed assertion from leaving the program
                ' running.
                program.Kill()
            End Try
        End Using
    End Sub

    Private Function Xdotool(arguments As String) As Integer
        ' timeout ends a search that never matches after 30 seconds; any non-zero exit code fails
        ' the caller's assertion.
        Using command = Process.Start(New ProcessStartInfo("timeout", "30 xdotool " & arguments) With {.UseShellExecute = False})
            command.WaitForExit()
            Return command.ExitCode
        End Using
    End Function

    <Fact>
    Sub SaveAsWritesTheMapFormatAndSaveWritesTheSameFileAgain()
        Dim main = StartMain()
        Dim map = MapFile()
        Dim copy = IO.Path.Combine(NewFolder(), "copy.map")
        Dim text = MapText(IO.Path.Combine(IO.Path.GetDirectoryName(map), "picture.png"))
        Run(Sub() main.OpenImageFile(map))
        Run(Sub() main.mnuSaveContentsFileAs.PerformClick(), Choose(copy))
        ' WriteLine ends the file with one more line break
        Assert.Equal(text & vbCrLf, IO.File.ReadAllText(copy))
        Assert.Equal("Imagination Image Map Editor - [" & copy & "]", main.Text)
        Assert.False(main.boolDirty)
        Run(Sub()
                main.cmdDelete.PerformClick()
                main.mnuSave.PerformClick()
            End Sub)
        ' The first delete removes Sun, the selected region, so Save rewrites the same file
        ' without the elli line: the text from elli up to rect is cut out.
        Dim saved = text.Remove(text.IndexOf("elli"), text.IndexOf("rect") - text.IndexOf("elli")) & vbCrLf
        Assert.Equal(saved, IO.File.ReadAllText(copy))
        ' A cancelled Save As writes nothing, though the dialog offers the current path
        Run(Sub()
                main.cmdDelete.PerformClick()
                ' The second delete makes the map dirty again, and the cancelled Save As leaves
                ' both the file and the dirty flag as they were.
                main.mnuSaveContentsFileAs.PerformClick()
            End Sub, Sub(dialog) dialog.DialogResult = DialogResult.Cancel)
        Assert.Equal(saved, IO.File.ReadAllText(copy))
        Assert.True(main.boolDirty)
    End Sub

    <Fact>
    Sub FileHelpersSplitAtTheLastBackslashAndDot()
        Assert.Equal("MAP", GetFileExtension("C:\Maps\site.v2\home.MAP"))
        ' A dot in a folder's name is no extension
        Assert.Null(GetFileExtension("C:\Maps\site.v2\home"))
        Assert.Equal("home.MAP", StripFileNamePath("C:\Maps\site.v2\home.MAP"))
        ' The folder is returned with its trailing backslash.
        Assert.Equal("C:\Maps\site.v2\", ReturnPathFromFile("C:\Maps\site.v2\home.MAP"))
    End Sub
End Class
