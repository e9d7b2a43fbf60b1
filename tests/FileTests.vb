Public Class FileTests
    <Fact>
    Sub NewImageMapOpensThePictureWithItsSize()
        Dim main = StartMain()
        Dim source = Picture()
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
    Sub FileWithAWrongHeaderIsNotLoaded()
        Dim main = StartMain()
        Dim wrong = IO.Path.Combine(NewFolder(), "notes.map")
        IO.File.WriteAllText(wrong, "Some other file" & vbCrLf & "line two" & vbCrLf & "line three" & vbCrLf & "a line that is long enough" & vbCrLf)
        Dim map = MapFile()
        Run(Sub() main.OpenImageFile(wrong), Reply(DialogResult.No))
        Assert.Contains("is not supported by this version", Messages.Single())
        Assert.Empty(main.lstMapProperties.Items)
        Assert.Equal("Imagination Image Map Editor", main.Text)
        ' A good file opened afterwards is read from its own start
        Run(Sub() main.OpenImageFile(map))
        Assert.Equal(3, main.lstMapProperties.Items.Count)
    End Sub
End Class
