''' <summary>
''' Drives the main editor through its menus, toolbar, mouse, focus and key events on the UI thread
''' that Ui runs, and checks the list rows, the shape box, the clipboard text and the dirty flag
''' that result. Each test starts from StartMain or OpenedMap and acts inside Run, whose trailing
''' arguments answer, in order, the modal dialogs the body opens. OpenedMap loads MapFile's three
''' regions: Sun as a circle, Box as a rectangle and Tri as a polygon. Rows gives each list row as
''' type|coords|name|href|alt|target, so the expected strings below read in that order.
''' </summary>
Public Class EditingTests
    ''' <summary>A started editor with the regions of MapFile open.</summary>
    Private Function OpenedMap() As frmMain
        ' OpenImageFile is handed the .map path and reads it as a map, so the editor starts with
        ' the three regions listed and Sun selected.
        Dim main = StartMain()
        Run(Sub() main.OpenImageFile(MapFile()))
        Return main
    End Function

    ''' <summary>Raises a mouse event of the picture at x, y with the left button.</summary>
    Private Sub Mouse(main As frmMain, method As String, x As Integer, y As Integer)
        ' The event goes through the panel's protected On... method, so the form's own handlers
        ' run just as they do for a real click; the click count is 1 and the wheel delta 0.
        Raise(main.pnlPicture, method, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    <Fact>
    Sub MappingMenuAndToolbarChooseTheSameTool()
        Dim main = StartMain()
        Dim chosen As New List(Of String)
        ' Lists the toolbar's Pushed flags and then the menu's Checked flags, each in ellipse,
        ' rectangle, polygon order, so every entry shows whether the two sets agree.
        Dim state = Function() String.Join(",", main.btnMappingElipse.Pushed, main.btnMappingRectangle.Pushed, main.btnMappingPolygon.Pushed) & "|" &
                        String.Join(",", main.mnuEllipse.Checked, main.mnuRectangle.Checked, main.mnuPolygon.Checked)
        Run(Sub()
                main.mnuPolygon.PerformClick()
                chosen.Add(state())
                ' A ToolBarButton has no PerformClick, so the toolbar's click event is raised
                ' directly with the rectangle button.
                Raise(main.tbrMain, "OnButtonClick", New ToolBarButtonClickEventArgs(main.btnMappingRectangle))
                chosen.Add(state())
            End Sub)
        Assert.Equal({"False,False,True|False,False,True", "False,True,False|False,True,False"}, chosen)
    End Sub

    <Fact>
    Sub DraggingAndClickingStoreRegions()
        Dim main = StartMain()
        Run(Sub()
                main.OpenImageFile(Picture())
                main.mnuRectangle.PerformClick()
                ' The rectangle is stored from the down point to the up point (10,20,50,60); the
                ' move to 30,45 shows only in the position panel.
                Mouse(main, "OnMouseDown", 10, 20)
                Mouse(main, "OnMouseMove", 30, 45)
                Mouse(main, "OnMouseUp", 50, 60)
                main.mnuEllipse.PerformClick()
                ' The drag spans 30 across and 20 down, and the stored box is 10,10,40,40, a
                ' square whose side is the horizontal extent.
                Mouse(main, "OnMouseDown", 10, 10)
                Mouse(main, "OnMouseUp", 40, 30)
                main.mnuPolygon.PerformClick()
                ' Each mouse down adds a polygon point, and the double click closes the shape,
                ' which repeats the first point 5,5 at the end of its coordinates.
                Mouse(main, "OnMouseDown", 5, 5)
                Mouse(main, "OnMouseDown", 30, 5)
                Mouse(main, "OnMouseDown", 20, 30)
                Raise(main.pnlPicture, "OnDoubleClick", EventArgs.Empty)
            End Sub)
        Assert.Equal("30, 45", main.statpnlMousePosition.Text)
        ' A circle is kept as its square box
        Assert.Equal({"rect|10,20,50,60,|Rectangle_Shape1|||", "elli|10,10,40,40,|Circle_Shape2|||", "poly|5,5,30,5,20,30,5,5,|Polygon_Shape3|||"}, Rows(main))
        ' Each new region is named after its shape and a running number: 1, 2 and then 3.
        Assert.Equal({"Rectangle_Shape1", "Circle_Shape2", "Polygon_Shape3"}, main.cboShape.Items.Cast(Of String)())
        Assert.False(main.ShapeOpen)
        Assert.True(main.boolDirty)
    End Sub

    <Fact>
    Sub PropertiesAreWrittenBackWhenABoxLosesFocus()
        Dim main = OpenedMap()
        Dim dirtyWhenUnchanged As Boolean
        Run(Sub()
                main.cboShape.SelectedIndex = 1
                ' Losing focus when nothing was typed must leave the map clean; dirtyWhenUnchanged
                ' records that.
                Raise(main.txtTagAlt, "OnLostFocus", EventArgs.Empty)
                dirtyWhenUnchanged = main.boolDirty
                Raise(main.txtTagName, "OnGotFocus", EventArgs.Empty)
                main.txtTagName.Text = "Square"
                Raise(main.txtTagName, "OnLostFocus", EventArgs.Empty)
                main.txtTagHyperlink.Text = "box.html"
                Raise(main.txtTagHyperlink, "OnLostFocus", EventArgs.Empty)
                main.txtTagAlt.Text = "A box"
                Raise(main.txtTagAlt, "OnLostFocus", EventArgs.Empty)
                main.txtTagTarget.Text = "_top"
                Raise(main.txtTagTarget, "OnLostFocus", EventArgs.Empty)
            End Sub)
        ' The new name replaces Box at the same place in the shape box, and the selection stays on
        ' it.
        Assert.Equal({"Sun", "Square", "Tri"}, main.cboShape.Items.Cast(Of String)())
        Assert.Equal(1, main.cboShape.SelectedIndex)
        Assert.Equal("rect|60,10,100,40,|Square|box.html|A box|_top", Rows(main)(1))
        Assert.False(dirtyWhenUnchanged)
        Assert.True(main.boolDirty)
    End Sub

    <Fact>
    Sub DeletingKeepsTheListAndTheShapeBoxInStep()
        Dim main = OpenedMap()
        Run(Sub()
                main.cboShape.SelectedIndex = 1
                ' Deleting the selected Box removes its list row and its shape-box entry together,
                ' and the selection moves to the first region.
                main.cmdDelete.PerformClick()
            End Sub)
        Assert.Equal({"Sun", "Tri"}, main.cboShape.Items.Cast(Of String)())
        Assert.Equal({"elli", "poly"}, Rows(main).Select(Function(row) row.Substring(0, 4)))
        Assert.Equal(0, main.cboShape.SelectedIndex)
        Assert.True(main.boolDirty)
        Run(Sub()
                ' Two more deletes empty both lists, and the property panel hides once no region
                ' is left.
                main.mnuDelete.PerformClick()
                main.mnuDelete.PerformClick()
            End Sub)
        Assert.Empty(main.cboShape.Items)
        Assert.Empty(main.lstMapProperties.Items)
        Assert.False(main.pnlPropertyContainer.Visible)
    End Sub

    <Fact>
    Sub CopyPutsTheHtmlImageMapOnTheClipboard()
        Dim main = OpenedMap()
        Dim copied As New List(Of String())
        ' The copy runs twice: once with the map named planets and once with the name left empty.
        ' Each time the export dialog is filled in and confirmed, and then the notice is answered
        ' OK.
        For Each name In {"planets", ""}
            Run(Sub()
                    main.mnuCopy.PerformClick()
                    copied.Add(Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None))
                End Sub,
                Sub(dialog)
                    CType(dialog, frmExportImageMap).txtImageMapName.Text = name
                    Click("cmdOK")(dialog)
                End Sub,
                Reply(DialogResult.OK))
        Next
        ' Messages is cleared at the start of each Run, so only the second copy's notice remains.
        Assert.Equal("Your image map coordinates have been copied to the clipboard, ready for pasting into your HTML/text editor.", Messages.Single())
        ' Circle coords are the centre and radius; empty attributes are left out
        Assert.Equal({"<map name=""planets"">",
                     "<area shape=""circle"" coords=""30,40,20"" title=""Sun"" href=""sun.html"" alt=""The sun"" target=""_blank"">",
                     "<area shape=""rect"" coords=""60,10,100,40"" title=""Box"">",
                     "<area shape=""poly"" coords=""5,5,30,5,20,30,5,5"" title=""Tri"" href=""tri.html"" target=""_self"">",
                     "</map>"}, copied(0).Skip(2).Take(5))
        ' The image tag is the ninth clipboard line; it carries the picture's 120x80 size and
        ' points usemap at the map's name.
        Assert.Equal("<img src=""" & main.ImageFileLocation & """ width=""120"" height=""80"" usemap=""#planets"" border=""0"">", copied(0)(8))
        ' An empty name is replaced by insert_image_map_name_here in both the map tag and usemap.
        Assert.Equal("<map name=""insert_image_map_name_here"">", copied(1)(2))
        Assert.Contains("usemap=""#insert_image_map_name_here""", copied(1)(8))
    End Sub

    <Fact>
    Sub UnsavedChangesPromptCancelKeepsTheMapAndNoDiscardsIt()
        Dim main = StartMain()
        Dim source = Picture()
        Run(Sub()
                main.OpenImageFile(source)
                ' Drawing a region makes the map dirty, so the next New asks whether to save it.
                Mouse(main, "OnMouseDown", 10, 10)
                Mouse(main, "OnMouseUp", 40, 40)
                main.mnuNew.PerformClick()
            End Sub, Reply(DialogResult.Cancel))
        Assert.Single(main.lstMapProperties.Items)
        Assert.Equal(source, main.ImageFileLocation)
        Run(Sub() main.Close(), Reply(DialogResult.Cancel))
        Assert.True(main.Visible)
        ' Yes with a cancelled Save As keeps the program open too, and File > Exit asks the same
        Run(Sub() main.Close(), Reply(DialogResult.Yes), Sub(dialog) dialog.DialogResult = DialogResult.Cancel)
        Assert.True(main.Visible)
        Run(Sub() main.mnuExit.PerformClick(), Reply(DialogResult.Cancel))
        Assert.True(main.Visible)
        ' No discards the map before the open dialog, which is cancelled here
        Run(Sub() main.mnuNew.PerformClick(), Reply(DialogResult.No), Sub(dialog) dialog.DialogResult = DialogResult.Cancel)
        Assert.Empty(main.lstMapProperties.Items)
        Assert.Equal("", main.ImageFileLocation)
        Assert.False(main.mnuMapping.Visible)
        ' With the map unchanged, Close runs without any prompt; Run would fail on a dialog that
        ' has no answer.
        Run(Sub()
                main.OpenImageFile(source)
                main.mnuClose.PerformClick()
            End Sub)
        Assert.False(main.pnlPicture.Visible)
        Assert.Equal("", main.ImageFileLocation)
        Assert.Equal("Imagination Image Map Editor", main.Text)
    End Sub

    <Fact>
    Sub ArrowKeysMoveThePictureAndRulersAndHomePutsThemBack()
        Dim main = StartMain()
        Dim places As New List(Of String)
        Run(Sub()
                main.OpenImageFile(Picture())
                ' Each key moves the picture by 10: Down lowers Y by 10, Right lowers X by 10 and
                ' Up raises Y by 10. The top ruler keeps the picture's X with a Y 20 smaller, and
                ' the left ruler keeps its Y with an X 20 smaller. Home puts the picture back at
                ' 20,20.
                For Each key In {Keys.Down, Keys.Down, Keys.Right, Keys.Up, Keys.Home}
                    Raise(main, "OnKeyDown", New KeyEventArgs(key))
                    places.Add(String.Join(" ", main.pnlPicture.Location, main.pnlRulerTop.Location, main.pnlRulerLeft.Location))
                Next
            End Sub)
        Assert.Equal({"{X=20,Y=10} {X=20,Y=-10} {X=0,Y=10}",
                     "{X=20,Y=0} {X=20,Y=-20} {X=0,Y=0}",
                     "{X=10,Y=0} {X=10,Y=-20} {X=-10,Y=0}",
                     "{X=10,Y=10} {X=10,Y=-10} {X=-10,Y=10}",
                     "{X=20,Y=20} {X=20,Y=0} {X=0,Y=20}"}, places)
    End Sub

    <Fact>
    Sub AboutShowsTheProductVersion()
        Dim main = StartMain()
        Dim version As String = Nothing
        Run(Sub() main.mnuAbout.PerformClick(),
            Sub(dialog)
                version = CType(dialog, About).lblProductVersion.Text
                Click("cmdOK")(dialog)
            End Sub)
        Assert.Equal("Product Version: 1.0.0", version)
    End Sub
End Class
