Option Explicit On

Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Making common variables to be used throughout the program

    ' RequestedTool can be used to determine which mapping tool is being used
    ' RequestedTool = 1 means ellipse
    ' RequestedTool = 2 means rectangle
    ' RequestedTool = 3 means polygon
    Public RequestedTool As Integer

    ' The physical location of the image file
    Public ImageFileLocation As String

    ' The physical location of the image coordinates file
    Public MapCoordinateFileLocation As String

    ' Determining the document dirty state and variable declaration
    Public boolDirty As Boolean

    ' Shape ID
    Public ShapeID As Long

    ' Determining which listview item should be edited
    Public ListItemBeingEdited As Integer

    ' Determining if shape on screen is open for editing
    Public ShapeOpen As Boolean

    ' Coordinate details
    Public CoordinatePoint1x As Long
    Public CoordinatePoint1y As Long
    Public CoordinatePoint2x As Long
    Public CoordinatePoint2y As Long

    ' Determine which area is selected and needs to be drawn as such on screen
    Public DrawAreaAsSelected As Long

    ' Determine if the program is busy opening a file
    Public OpeningFile As Boolean

    ' Temporary Tag name string which stores the original value of the property being edited
    Public TempPropertiesComboBoxValue As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' lstMapProperties is hidden and serves as the store for all shapes. Clear removes the columns
    ''' as well as the items, so the headings are added again, in the order of subitem indexes 0 to
    ''' 6.
    ''' </summary>
    Public Sub PopulateColumnsToRecordListBox()
        ' Populate listview with correct column names
        On Error Resume Next

        ' Clear listview
        lstMapProperties.Clear()

        ' Set listview view style
        lstMapProperties.View = View.Details

        ' Populate headings
        lstMapProperties.Columns.Add("ImageID", 60, HorizontalAlignment.Left)
        lstMapProperties.Columns.Add("ImageType", 60, HorizontalAlignment.Left)
        lstMapProperties.Columns.Add("Coordinates", 60, HorizontalAlignment.Left)
        lstMapProperties.Columns.Add("TagName", 60, HorizontalAlignment.Left)
        lstMapProperties.Columns.Add("TagHref", 60, HorizontalAlignment.Left)
        lstMapProperties.Columns.Add("TagAlt", 60, HorizontalAlignment.Left)
        lstMapProperties.Columns.Add("TagTarget", 60, HorizontalAlignment.Left)
    End Sub

    Public Sub CopyCoordinatesToClipboard()
        On Error Resume Next

        ' Close any open shapes
        If ShapeOpen Then
            ' Close open shape based on shape type
            If RequestedTool = 3 Then
                ' The open polygon is closed first so that its closing point is in the list before
                ' export.
                CloseOpenPolygon()
            End If
        End If

        ' Ask for the name of the image map file
        Dim frmExportImageMap As New frmExportImageMap
        ' The name box is read once the dialog closes, whatever closed it. An empty name falls
        ' back to a placeholder used in both the map name and usemap, so the two always match.
        frmExportImageMap.ShowDialog(Me)

        ' Coordinate string being dismantled
        Dim strPtHLD As String
        Dim commapos As Integer
        Dim CoordinateValue As Long

        ' Declare temporary value containers
        Dim Point1X As Long
        Dim Point2X As Long
        Dim Point1Y As Long
        Dim Point2Y As Long

        ' Counter
        Dim CommaCounter As Integer

        ' Full image map design storage
        Dim CreateImageMap As String

        ' Basic counter
        Dim counter As Integer

        CreateImageMap = "<!-- Image map for file: " & """" & ImageFileLocation & """" & "-->" & Chr(13) & Chr(10)
        CreateImageMap = CreateImageMap & "<!-- Created using the Imagination Image Map Editor (http://www.elvonex.com/imagination.html)-->" & Chr(13) & Chr(10)
        If frmExportImageMap.txtImageMapName.Text = "" Then
            CreateImageMap = CreateImageMap & "<map name=" & """" & "insert_image_map_name_here" & """" & ">"
        Else
            CreateImageMap = CreateImageMap & "<map name=" & """" & frmExportImageMap.txtImageMapName.Text & """" & ">"
        End If

        ' Loop through the listview
        For counter = 0 To lstMapProperties.Items.Count - 1
            CreateImageMap = CreateImageMap & Chr(13) & Chr(10) & "<area"
            Select Case lstMapProperties.Items.Item(counter).SubItems(1).Text
                Case "elli"
                    CreateImageMap = CreateImageMap & " shape=" & """" & "circle" & """"

                    ' Dismantle string into polygonData
                    strPtHLD = lstMapProperties.Items.Item(counter).SubItems(2).Text
                    ' Each pass takes the text before the next comma, so every coordinate, the
                    ' last one included, must be followed by a comma. The loop ends once nothing
                    ' is left.
                    While strPtHLD <> "," And strPtHLD <> ""
                        commapos = InStr(1, strPtHLD, ",")
                        CoordinateValue = CType(Mid(strPtHLD, 1, commapos - 1), Long)
                        strPtHLD = Mid(strPtHLD, commapos + 1)
                        ' Values arrive as x1, y1, x2, y2.
                        Select Case CommaCounter
                            Case 0
                                Point1X = CoordinateValue
                            Case 1
                                Point1Y = CoordinateValue
                            Case 2
                                Point2X = CoordinateValue
                            Case 3
                                Point2Y = CoordinateValue
                        End Select
                        CommaCounter = CommaCounter + 1
                    End While
                    ' Stored circle corners are the top-left and bottom-right of a square box,
                    ' already sorted and squared in pnlPicture_MouseUp. The centre is the middle
                    ' of the box and the radius is half its width, so "10,20,50,60," gives coords
                    ' "30,40,20". Dividing with / yields a Double, and CType to Integer rounds
                    ' halves to even, so a box 45 pixels wide gives radius 22.
                    CreateImageMap = CreateImageMap & " coords=" _
                        & """" & CType((Point2X - Point1X) / 2 + Point1X, Integer) & "," & CType((Point2Y - Point1Y) / 2 + Point1Y, Integer) _
                        & "," & CType((Point2X - Point1X) / 2, Integer) & """"
                Case "rect"
                    CreateImageMap = CreateImageMap & " shape=" & """" & "rect" & """"
                    ' A quote is appended and then the last two characters are dropped, which
                    ' removes the trailing comma of the stored list. For example, "10,20,50,60,"
                    ' becomes 10,20,50,60 inside the quotes.
                    CreateImageMap = CreateImageMap & " coords=" & """" & Mid(lstMapProperties.Items.Item(counter).SubItems(2).Text & """", 1, Len(lstMapProperties.Items.Item(counter).SubItems(2).Text & """") - 2) & """"
                Case "poly"
                    CreateImageMap = CreateImageMap & " shape=" & """" & "poly" & """"
                    ' This uses the same trimming as rectangles. A closed polygon already ends
                    ' with its first point repeated, added by CloseOpenPolygon.
                    CreateImageMap = CreateImageMap & " coords=" & """" & Mid(lstMapProperties.Items.Item(counter).SubItems(2).Text & """", 1, Len(lstMapProperties.Items.Item(counter).SubItems(2).Text & """") - 2) & """"
            End Select

            ' The title, href, alt and target attributes are emitted only when the field is not
            ' empty.
            If lstMapProperties.Items.Item(counter).SubItems(3).Text <> "" Then
                CreateImageMap = CreateImageMap & " title=" & """" & lstMapProperties.Items.Item(counter).SubItems(3).Text & """"
            End If
            If lstMapProperties.Items.Item(counter).SubItems(4).Text <> "" Then
                CreateImageMap = CreateImageMap & " href=" & """" & lstMapProperties.Items.Item(counter).SubItems(4).Text & """"
            End If
            If lstMapProperties.Items.Item(counter).SubItems(5).Text <> "" Then
                CreateImageMap = CreateImageMap & " alt=" & """" & lstMapProperties.Items.Item(counter).SubItems(5).Text & """"
            End If
            If lstMapProperties.Items.Item(counter).SubItems(6).Text <> "" Then
                CreateImageMap = CreateImageMap & " target=" & """" & lstMapProperties.Items.Item(counter).SubItems(6).Text & """"
            End If

            ' Reset variable
            CommaCounter = 0
            CreateImageMap = CreateImageMap & ">"
        Next
        CreateImageMap = CreateImageMap & Chr(13) & Chr(10) & "</map>" & Chr(13) & Chr(10)

        ' Create the lines for the image map HTML code
        CreateImageMap = CreateImageMap & "<!-- The line below displays the actual image map and can be modified. IMPORTANT: The file location below must be modified to reflect the correct location of the image it has been once uploaded to the Internet. -->" & Chr(13) & Chr(10)
        If frmExportImageMap.txtImageMapName.Text = "" Then
            ' pnlPicture uses AutoSize, so its width and height are the pixel size of the loaded
            ' image.
            CreateImageMap = CreateImageMap & "<img src=" & """" & ImageFileLocation & """" & " width=" & """" & pnlPicture.Width & """" & " height=" & """" & pnlPicture.Height & """" & " usemap=" & """" & "#insert_image_map_name_here" & """" & " border=" & Chr(34) & "0" & Chr(34) & ">" & Chr(13) & Chr(10)
        Else
            CreateImageMap = CreateImageMap & "<img src=" & """" & ImageFileLocation & """" & " width=" & """" & pnlPicture.Width & """" & " height=" & """" & pnlPicture.Height & """" & " usemap=" & """" & "#" & frmExportImageMap.txtImageMapName.Text & """" & " border=" & Chr(34) & "0" & Chr(34) & ">" & Chr(13) & Chr(10)
        End If
        Clipboard.SetDataObject(CreateImageMap)
        MsgBox("Your image map coordinates have been copied to the clipboard, ready for pasting into your HTML/text editor.", MsgBoxStyle.Information, "Image Map Data Copied")
    End Sub

    ''' <summary>
    ''' These positions match the designer layout: 20-pixel rulers along the top and left, with the
    ''' corner panel at -1,-1 covering where they meet.
    ''' </summary>
    Public Sub ReturnDrawingAreaToFirstPosition()
        On Error Resume Next

        ' Return the picture component to its original position
        pnlPicture.Top = 20
        pnlRulerTop.Top = 0
        pnlRulerCorner.Top = -1
        pnlRulerLeft.Top = 20
        pnlPicture.Left = 20
        pnlRulerTop.Left = 20
        pnlRulerCorner.Left = -1
        pnlRulerLeft.Left = 0
    End Sub

    ''' <summary>
    ''' Resets all per-map state. The list and cboShape are both cleared so they stay index-aligned.
    ''' The columns are restored at the end because Clear removed them.
    ''' </summary>
    Public Sub CloseImageMap()
        On Error Resume Next

        ' Close the Imagination Image Map Editor file

        ' Set shape ID to zero

        ShapeID = 0

        ' Make document clean
        boolDirty = False

        ' No longer opening file
        OpeningFile = False

        ' Disable toolbar buttons which are not relevant once an imagination image map file is closed.
        EnableToolbarButtons(False)

        ' Reset image location
        ImageFileLocation = ""
        MapCoordinateFileLocation = ""

        ' Reset title bar to Imagination Image Map Editor
        Me.Text = "Imagination Image Map Editor"

        ' Reset the Open Image Dialog Box
        cdlOpenImage.FileName = ""

        ' Reset the Save File Dialog Box
        cdlSaveFile.FileName = ""

        ' clear listbox
        lstMapProperties.Clear()

        ' Hide objects

        ' Hide pnlPicture box
        pnlPicture.Visible = False

        ' Release the picture, and end a shape that was still being drawn
        pnlPicture.Image.Dispose()
        pnlPicture.Image = Nothing
        ResetToNewShape()

        ' Reset mouse position status bar information
        statpnlMousePosition.Text = ""
        statPnlImageDimensions.Text = ""

        ' Clear combobox
        cboShape.Items.Clear()

        ' Clear property controls
        txtTagAlt.Text = ""
        txtTagHyperlink.Text = ""
        txtTagName.Text = ""
        txtTagTarget.Text = ""

        ' Restore column settings for listview
        PopulateColumnsToRecordListBox()
    End Sub

    ''' <summary>
    ''' Asks about unsaved changes, clears the current map, then shows the open dialog. FilterIndex
    ''' is 1-based: OpenExisting picks filter 2 (.map only), and otherwise filter 1 lists pictures
    ''' and .map files.
    ''' </summary>
    Public Sub DisplayOpenDialog(ByVal OpenExisting As Boolean)
        On Error GoTo ErrorHandler
        Dim intreply As MsgBoxResult


        ' Open a dialog box to allow the user to begin
        ' To establish whether the user wants to open an existing image map or begin a new image
        ' map based on an existing image, check the OpenExisting variable.

        ' Check whether the file is dirty. If the file is dirty, notify the user that they should 
        ' save the current image map that is open before attempting to open a new image map.

        ' Check if file is dirty
        If boolDirty Then
            ' Ask user if they want to save the current image map open before closing.
            intreply = MsgBox("You have an unsaved image map open. Do you want to save changes to this image map?" & vbCrLf & vbCrLf & "- Choose 'Yes' to save changes." & vbCrLf & "- Choose 'No' to close this program without saving the changes." & vbCrLf & "- Choose 'Cancel' to return to the program without closing.", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel, "Save Image Map File")

            ' After Yes, if boolDirty is still True the save was cancelled or failed, because
            ' SaveMapCoordinateFile clears it only after writing. In that case nothing is closed.
            If intreply = vbYes Then ' The user has cast a vote in favour of saving the image map before closing.
                ' Call the function SaveChanges.
                SaveExistingCoordinatesFile()

                ' Check if file was saved
                If boolDirty Then
                    ' File was not saved
                    Exit Sub
                End If

                ' Close the currently open image map
                CloseImageMap()

            ElseIf intreply = vbCancel Then ' The user has cast a vote to cancel the close operation
                Exit Sub
            End If
        End If

        ' Close the currently open image map
        CloseImageMap()

        ' Generate the open file dialog box
        If OpenExisting Then
            cdlOpenImage.FilterIndex = 2
        Else
            cdlOpenImage.FilterIndex = 1
        End If

        ' GetSetting and SaveSetting keep this folder in the current user's registry settings. The
        ' dialog starts in My Documents only when no folder has been saved yet.
        Dim DefaultDir As String = GetSetting("ImaginationImageMapEditor", "Settings", "DefaultDir", "")
        If DefaultDir = "" Then
            ' check last open file directory, if no values then default to mydocuments
            cdlOpenImage.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Else
            cdlOpenImage.InitialDirectory = DefaultDir
        End If

        ' Display the Open Dialog Box
        If cdlOpenImage.ShowDialog = DialogResult.OK Then
            OpenImageFile(cdlOpenImage.FileName)
        Else
            ' File Dialog was cancelled
            Exit Sub
        End If

        ' The folder is remembered only after a file was picked, because a cancelled dialog
        ' returns above.
        SaveSetting("ImaginationImageMapEditor", "Settings", "DefaultDir", ReturnPathFromFile(cdlOpenImage.FileName))
        Exit Sub

ErrorHandler:
        GeneralFileError(Err.Number)
    End Sub

    ''' <summary>
    ''' The rulers cover the whole picture, or fill the visible area less 24 pixels when the picture
    ''' is smaller.
    ''' </summary>
    Public Sub ResizePictureAndRuler()
        On Error Resume Next

        ' Resize Ruler
        If pnlPicture.Width + 24 > pnlMdiBack.Width Then
            pnlRulerTop.Width = pnlPicture.Width
        Else
            pnlRulerTop.Width = pnlMdiBack.Width - 24
        End If

        If pnlPicture.Height + 24 > pnlMdiBack.Height Then
            pnlRulerLeft.Height = pnlPicture.Height
        Else
            pnlRulerLeft.Height = pnlMdiBack.Height - 24
        End If

        ' Show information about the picture
        If pnlPicture.Visible Then
            statPnlImageDimensions.Text = pnlPicture.Width & "x" & pnlPicture.Height & " pixels"
        Else
            statPnlImageDimensions.Text = ""
            statpnlMousePosition.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens a picture or, by extension in any case, a .map coordinate file. While OpeningFile is
    ''' True, the mouse handlers ignore input. For a .map file it is cleared only by the nested call
    ''' for the source image, by an early exit in OpenMapSourceFile, or by CloseImageMap.
    ''' </summary>
    Public Sub OpenImageFile(ByVal RequestedImage As String)
        On Error Resume Next

        ' Load the image into the display area

        ' Initialise selecting
        OpeningFile = True

        ' Check if file exists
        If Not CheckIfFileExists(RequestedImage) Then
            MsgBox("The requested image file could not be found.", MsgBoxStyle.Critical, "Imagination Image Map Editor")
            OpeningFile = False
            Exit Sub
        End If

        ' Determine if the file is a picture file or the source image coordinates file
        If LCase(GetFileExtension(RequestedImage)) = "map" Then
            OpenMapSourceFile(RequestedImage)
            Exit Sub
        End If

        ' Permission found, load the picture
        On Error GoTo ErrorHandler

        ' Enable the appearance of the new image, while disabling the appearance of the empty selectable image.
        lblNoOpenDisplay.Visible = False
        ' pnlPicture is made visible before the image is set. The AutoSize resize that follows
        ' calls ResizePictureAndRuler, which shows the image size only while pnlPicture is
        ' visible. Image.FromFile keeps the file open while the image is in use.
        pnlPicture.Visible = True

        ' Open image in the display area
        pnlPicture.Image = Image.FromFile(RequestedImage)

        ' Variable should be updated after (and only after) the image has been opened.
        ImageFileLocation = RequestedImage

        ' Enable a certain number of buttons which are not enabled until an image is loaded
        EnableToolbarButtons(True)

        ' Finish opening image
        OpeningFile = False
        Exit Sub

ErrorHandler:
        GeneralFileError(Err.Number)
        ' A failed load closes the map, so ImageFileLocation and the tool buttons are left reset.
        CloseImageMap()
    End Sub

    Public Sub OpenMapSourceFile(ByVal RequestedMapFile As String)
        On Error Resume Next
        ' Open the Imagination Image Map Editor Coordinate File (.map)

        ' Open file
        Dim FileNumber As Integer
        Dim RecordLineHLD As String
        Dim TabPosition As Integer
        Dim LineCounter As Long

        ' Get a free file number
        FileNumber = FreeFile()

        ' Open the file 
        FileOpen(FileNumber, RequestedMapFile, OpenMode.Input)
        While Not EOF(FileNumber)
            RecordLineHLD = LineInput(FileNumber)
            LineCounter = LineCounter + 1

            ' Check if file is Imagination coordinate file

            ' Check line 1
            If LineCounter = 1 Then
                ' Only a header containing "File version 1.0.0" passes without a prompt. Either
                ' prompt stops loading; answering Yes also opens the update page.
                If InStr(RecordLineHLD, "Imagination Image Map Editor Coordinate File") >= 1 Then
                    ' Correct file was selected. Check file version
                    If InStr(RecordLineHLD, "File version 1.0.0") >= 1 Then
                        ' File version okay
                    Else
                        ' Newer file version was detected
                        If MsgBox("The file you are attempting to open is from a newer version of the Imagination Image Map Editor. Would you like to visit the Imagination Image Map Editor software update/upgrade site to download the latest version of this program?" & vbCrLf & vbCrLf & "- Choose 'Yes' to check for a newer version of this software product." & vbCrLf & "- Choose 'No' or 'Cancel' to return to the Imagination Image Map Editor without opening the file.", MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel, "Unrecognised File Format") = MsgBoxResult.Yes Then
                            ' Visit the Imagination Image Map Editor Website
                            System.Diagnostics.Process.Start("http://www.evmetor.net/updates/imagination.html")
                        End If
                        FileClose(FileNumber)
                        OpeningFile = False
                        Exit Sub
                    End If
                Else
                    ' Wrong file version
                    If MsgBox("The file you are attempting to open is not supported by this version of the Imagination Image Map Editor. The file may be a file from a newer version of the program. Would you like to check for Imagination Image Map Editor software updates?" & vbCrLf & vbCrLf & "- Choose 'Yes' to check for a newer version of this software product." & vbCrLf & "- Choose 'No' or 'Cancel' to return to the Imagination Image Map Editor without opening the file.", MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel, "Unrecognised File Format") = MsgBoxResult.Yes Then
                        ' Visit the Imagination Image Map Editor Website
                        System.Diagnostics.Process.Start("http://www.evmetor.net/updates/imagination.html")
                    End If
                    FileClose(FileNumber)
                    OpeningFile = False
                    Exit Sub
                End If
            End If

            ' SaveMapCoordinateFile writes "SOURCE FILE: " (13 characters) before the path, so the
            ' path starts at character 14. Loading the image here also sets ImageFileLocation and
            ' enables the tools.
            If LineCounter = 3 Then
                If InStr(LCase(RecordLineHLD), "source file:") <= 1 Then
                    ' Source file record has been detected. Try to open the file if the user wants to
                    OpenImageFile(Mid(RecordLineHLD, 14))
                End If
            End If

            If LineCounter >= 4 Then
                ' Add item count by 1 for record ID. This is replaced by the listitemcount number for controls to mark the amount of records
                If Len(RecordLineHLD) > 9 Then
                    ' IDs continue from the current ShapeID. CloseImageMap sets it to zero before
                    ' a file is opened through DisplayOpenDialog.
                    ShapeID = ShapeID + 1
                    lstMapProperties.Items.Add(ShapeID)
                    ListItemBeingEdited = lstMapProperties.Items.Count - 1

                    ' RecordLineHLD is the data which has been extracted from the existing map group
                    ' Convert this value into text separated by commas
                    ' RecordLineHLD comes in this form: elli  30,50,30,50	title	href	alt	target
                    ' Part 1 is the image type, part 2 is the coordinates, part 3 is the title, part 4 is the href, part 5 is the alt and part 6 is the target
                    ' All these parts are separated by tabs.
                    '
                    ' Part 1...
                    lstMapProperties.Items(ListItemBeingEdited).SubItems.Add(Mid(RecordLineHLD, 1, 4))
                    ' Part 2...
                    TabPosition = InStr(RecordLineHLD, Chr(9))
                    ' Fields are separated by tabs: type (first four characters), coordinates,
                    ' title, href, alt and target. Each field is the text between one tab and the
                    ' next.
                    lstMapProperties.Items(ListItemBeingEdited).SubItems.Add(Mid(RecordLineHLD, TabPosition + 1, InStr(TabPosition + 1, RecordLineHLD, Chr(9)) - (TabPosition + 1)))
                    ' Part 3...
                    TabPosition = InStr(TabPosition + 1, RecordLineHLD, Chr(9))
                    Dim ShapeTitle As String
                    ShapeTitle = Mid(RecordLineHLD, TabPosition + 1, InStr(TabPosition + 1, RecordLineHLD, Chr(9)) - (TabPosition + 1))
                    lstMapProperties.Items(ListItemBeingEdited).SubItems.Add(ShapeTitle)
                    ' The title is also added to cboShape, which keeps the combobox in step with
                    ' the list by index.
                    cboShape.Items.Add(ShapeTitle)
                    ' Part 4...
                    TabPosition = InStr(TabPosition + 1, RecordLineHLD, Chr(9))
                    lstMapProperties.Items(ListItemBeingEdited).SubItems.Add(Mid(RecordLineHLD, TabPosition + 1, InStr(TabPosition + 1, RecordLineHLD, Chr(9)) - (TabPosition + 1)))
                    ' Part 5...
                    TabPosition = InStr(TabPosition + 1, RecordLineHLD, Chr(9))
                    lstMapProperties.Items(ListItemBeingEdited).SubItems.Add(Mid(RecordLineHLD, TabPosition + 1, InStr(TabPosition + 1, RecordLineHLD, Chr(9)) - (TabPosition + 1)))
                    ' Part 6...
                    TabPosition = InStr(TabPosition + 1, RecordLineHLD, Chr(9))
                    ' The target is the last field and takes the rest of the line.
                    lstMapProperties.Items(ListItemBeingEdited).SubItems.Add(Mid(RecordLineHLD, TabPosition + 1))

                    ' Shape not currently being drawn
                    ShapeOpen = False
                End If
            End If
        End While

        FileClose(FileNumber)
        MapCoordinateFileLocation = RequestedMapFile
        Me.Text = "Imagination Image Map Editor - " & "[" & RequestedMapFile & "]"

        ' Document is not dirty. It has just been opened or a new document successfully saved.
        boolDirty = False

        ' Select the first item in the cboShape combobox
        If cboShape.Items.Count >= 1 Then
            ' Selecting the first entry raises cboShape_SelectedIndexChanged, which fills the
            ' property boxes and shows the panel.
            cboShape.SelectedIndex = 0
        End If
    End Sub

    Public Sub SaveCoordinatesFileAs()
        On Error Resume Next
        ' Stores the supplied coordinate list to a file

        ' Allow the user to locate the save file

        ' Place the map coordinate file location inside the filename component of the save dialog box
        If MapCoordinateFileLocation <> "" Then
            ' The current file path is offered as the default name.
            cdlSaveFile.FileName = MapCoordinateFileLocation
        End If
        ' If a file has been selected/entered, save the file
        If cdlSaveFile.ShowDialog() = DialogResult.OK And cdlSaveFile.FileName <> "" Then
            SaveMapCoordinateFile(cdlSaveFile.FileName)
        Else
            ' The dialog was cancelled or no file was entered, do not save the file
        End If

        ' The folder of the saved file is remembered for the next open dialog.
        SaveSetting("ImaginationImageMapEditor", "Settings", "DefaultDir", ReturnPathFromFile(cdlSaveFile.FileName))
    End Sub

    ''' <summary>
    ''' A map with no file path yet is saved through Save As. MapCoordinateFileLocation is set by a
    ''' successful save or by opening a .map file.
    ''' </summary>
    Public Sub SaveExistingCoordinatesFile()
        On Error Resume Next
        ' Save existing coordinate file. If the file has not been saved before, initiate a SaveAs operation
        ' If file has been saved before, save without displaying a file dialog box

        If MapCoordinateFileLocation = "" Then
            ' File does not currently exist. Prepare a save dialog box.
            SaveCoordinatesFileAs()
        Else
            ' File does exist. Save without displaying a dialog box.
            SaveMapCoordinateFile(MapCoordinateFileLocation)
        End If
    End Sub

    ''' <summary>
    ''' Writes the format OpenMapSourceFile reads: a version header, an information line, then
    ''' "SOURCE FILE: " plus the image path. After that comes one line per shape in list order, with
    ''' type, coordinates, title, href, alt and target separated by tabs.
    ''' </summary>
    Public Sub SaveMapCoordinateFile(ByVal RequestedFileName As String)
        On Error Resume Next
        ' Store the coordinates to the supplied coordinate file name
        Dim ContentsOfFile As String
        Dim objFileSystem As Object
        Dim objTextFile As Object
        Dim ItemIndex As Integer

        ' OpenMapSourceFile accepts the file only if this line contains both this header text and
        ' "File version 1.0.0".
        ContentsOfFile = "Imagination Image Map Editor Coordinate File (File version 1.0.0)" & vbCrLf
        ContentsOfFile = ContentsOfFile & "Download the program to edit this image map file at http://www.elvonex.com/imagination.html" & Chr(13) & Chr(10)
        ContentsOfFile = ContentsOfFile & "SOURCE FILE: " & ImageFileLocation & vbCrLf
        For ItemIndex = 0 To lstMapProperties.Items.Count - 1
            ContentsOfFile = ContentsOfFile & lstMapProperties.Items(ItemIndex).SubItems(1).Text & Chr(9)
            ContentsOfFile = ContentsOfFile & lstMapProperties.Items(ItemIndex).SubItems(2).Text & Chr(9)
            ContentsOfFile = ContentsOfFile & lstMapProperties.Items(ItemIndex).SubItems(3).Text & Chr(9)
            ContentsOfFile = ContentsOfFile & lstMapProperties.Items(ItemIndex).SubItems(4).Text & Chr(9)
            ContentsOfFile = ContentsOfFile & lstMapProperties.Items(ItemIndex).SubItems(5).Text & Chr(9)
            ContentsOfFile = ContentsOfFile & lstMapProperties.Items(ItemIndex).SubItems(6).Text & Chr(13) & Chr(10)
        Next

        ' Save coordinates in { ContentsOfFile }

        ' Open a file to write...
        On Error GoTo ErrorHandler

        ' From here on, errors go to ErrorHandler instead of being skipped, so a failed write
        ' never reaches the lines that mark the document clean.
        objFileSystem = CreateObject("Scripting.FileSystemObject")
        With objFileSystem
            ' Passing True makes CreateTextFile overwrite an existing file.
            objTextFile = .CreateTextFile(RequestedFileName, True)
        End With
        ' Write the text to the file
        With objTextFile
            ' WriteLine adds one more line break after the last record, so the file ends in an
            ' empty line that the loader skips.
            .WriteLine(ContentsOfFile)
            .Close()
        End With

        ' Set the variable
        MapCoordinateFileLocation = RequestedFileName

        ' Set the title of the file
        Me.Text = "Imagination Image Map Editor - " & "[" & RequestedFileName & "]"

        ' Document is not dirty. It has just been opened or a new document successfully saved.
        boolDirty = False

        Exit Sub
ErrorHandler:
        ' After a write failure, boolDirty, the title and MapCoordinateFileLocation are left
        ' unchanged. DisplayOpenDialog relies on this to tell that the save did not happen.
        GeneralFileError(Err.Number)
    End Sub

    Public Sub DrawExistingCoordinates()
        On Error GoTo ErrorHandler

        ' Plot out Coordinates

        Dim LastIndex As Integer
        Dim ItemIndex As Integer
        Dim CommaCounter As Integer
        Dim CoordinateData As String
        Dim commapos As Integer
        Dim CoordinateValue As Long

        ' Clutter reduction variables
        Dim Point1X As Long
        Dim Point2X As Long
        Dim Point1Y As Long
        Dim Point2Y As Long

        ' While a shape is still being drawn, its list entry holds incomplete coordinates. When
        ' there are more than two items, that last entry is left out of the redraw.
        If ShapeOpen Then
            If lstMapProperties.Items.Count > 2 Then
                LastIndex = lstMapProperties.Items.Count - 2
            End If
        Else
            LastIndex = lstMapProperties.Items.Count - 1
        End If
        ' The loop index is passed as the shape number, so highlighting compares list positions.
        ' These equal cboShape indexes because both controls hold the same shapes in the same
        ' order.
        For ItemIndex = 0 To LastIndex
            ' Collect the information from the string containing coordinate data
            If lstMapProperties.Items(ItemIndex).SubItems(1).Text = "elli" Or lstMapProperties.Items(ItemIndex).SubItems(1).Text = "rect" Then
                CoordinateData = lstMapProperties.Items(ItemIndex).SubItems(2).Text

                While CoordinateData <> "," And CoordinateData <> ""
                    commapos = InStr(1, CoordinateData, ",")
                    CoordinateValue = CType(Mid(CoordinateData, 1, commapos - 1), Long)
                    CoordinateData = Mid(CoordinateData, commapos + 1)
                    ' Values arrive as x1, y1, x2, y2, as in the export.
                    Select Case CommaCounter
                        Case 0
                            Point1X = CoordinateValue
                        Case 1
                            Point1Y = CoordinateValue
                        Case 2
                            Point2X = CoordinateValue
                        Case 3
                            Point2Y = CoordinateValue
                    End Select
                    CommaCounter = CommaCounter + 1
                End While
            End If

            ' Reset variable
            CommaCounter = 0

            ' Draw the line based on what information was recovered
            If lstMapProperties.Items(ItemIndex).SubItems(1).Text = "elli" Then
                ' Ellipse - This is why we needed ULx, ULy and LRx, LRy
                DrawEllipse(Point1X, Point1Y, Point2X, Point2Y, ItemIndex)
            ElseIf lstMapProperties.Items(ItemIndex).SubItems(1).Text = "rect" Then
                DrawRectangle(Point1X, Point1Y, Point2X, Point2Y, ItemIndex)
            Else
                ' Poly
                DrawPolygon(lstMapProperties.Items(ItemIndex).SubItems(2).Text)
            End If
        Next

        If cboShape.Items.Count >= 1 Then
            mnuDelete.Enabled = True
        Else
            mnuDelete.Enabled = False
        End If

        Exit Sub
' An error in any item ends this pass quietly, and tmrRedrawCoords calls the method again on its
' next tick.
ErrorHandler:

    End Sub

    Public Sub DrawEllipse(ByVal x1 As Long, ByVal y1 As Long, ByVal x2 As Long, ByVal y2 As Long, ByVal ShapeIDNumber As Long)
        On Error Resume Next
        Dim g As Graphics
        Dim p As Pen
        Dim dp As Pen
        Dim b As SolidBrush
        Dim HLD1 As Integer
        Dim HLD2 As Integer

        p = New Pen(Color.Red)
        dp = New Pen(Color.Blue)
        b = New SolidBrush(Color.Blue) ' Define the background colour of the selection circle
        g = pnlPicture.CreateGraphics

        ' The user can draw the ellipse in any direction on the form
        ' This routine accounts for the direction arbitrary drawing and
        ' sets the ellipses' points(x1,y1) and (x2,y2)

        ' If the x coordinate of the top-left corner (x1) is larger than the x coordinate of the bottom-right corner (x2), swap the values
        If x2 < x1 Then
            HLD1 = x1
            HLD2 = x2
            x2 = HLD1
            x1 = HLD2
        End If

        ' If the y coordinate of the top-left corner (y1) is larger than the y coordinate of the bottom-right corner (y2), swap the values
        If y2 < y1 Then
            HLD1 = y1
            HLD2 = y2
            y2 = HLD1
            y1 = HLD2
        End If

        ' If the y co-ord is greater than the x, swap the coords to keep a true circle, which is constrained to the x axis.
        If x2 > y2 Then
            y2 = x2 - x1 + y1

        ElseIf x2 < y2 Then ' If the x co-ord is greater than the y, swap the coords likewise.
            x2 = y2 - y1 + x1
        End If


        ' The width x2 - x1 is used for both sizes, so the shape drawn is always a circle.
        g.DrawEllipse(p, x1, y1, x2 - x1, x2 - x1)

        ' Draw second ellipse using different pen which will be selected if float is equal to ShapeIDNumber
        If DrawAreaAsSelected > -1 And DrawAreaAsSelected = ShapeIDNumber Then
            g.DrawEllipse(dp, x1, y1, x2 - x1, x2 - x1)
            ' If the ellipse has been selected, fill with the appropriate color.
            g.FillEllipse(b, New Rectangle(x1, y1, x2 - x1, x2 - x1))
        End If

        p.Dispose()
        dp.Dispose()
        b.Dispose()
        g.Dispose()
    End Sub

    Public Sub DrawPolygon(ByVal CoordinateData As String)
        On Error Resume Next
        ' Plot out Polygon
        Dim g As Graphics
        Dim p As Pen
        Dim counter As Integer
        Dim commapos As Integer
        Dim PolygonData As Long

        ' Clutter reduction variables
        Dim StartX As Long
        Dim EndX As Long
        Dim StartY As Long

        p = New Pen(Color.Red)
        g = pnlPicture.CreateGraphics

        While CoordinateData <> "," And CoordinateData <> ""
            commapos = InStr(1, CoordinateData, ",")
            PolygonData = CType(Mid(CoordinateData, 1, commapos - 1), Long)
            CoordinateData = Mid(CoordinateData, commapos + 1)

            ' Values come in x,y pairs. Cases 0 and 1 take a segment's start and cases 2 and 3 its
            ' end. After a segment is drawn, its end becomes the next start and counter moves on
            ' to 2, so each further pair adds one segment. For example, "10,10,50,10,50,40," draws
            ' (10,10)-(50,10) and then (50,10)-(50,40).
            Select Case counter
                Case 0
                    StartX = PolygonData
                Case 1
                    StartY = PolygonData
                Case 2
                    EndX = PolygonData
                Case 3
                    g.DrawLine(p, StartX, StartY, EndX, PolygonData)
                    StartX = EndX
                    StartY = PolygonData
                    counter = 1
            End Select

            If counter = 3 Then
                counter = 0
            Else
                counter = counter + 1
            End If
        End While

        p.Dispose()
        g.Dispose()
    End Sub

    Public Sub DrawRectangle(ByVal x1 As Long, ByVal y1 As Long, ByVal x2 As Long, ByVal y2 As Long, ByVal ShapeIDNumber As Long)
        On Error Resume Next

        ' Plot out Rectangle
        Dim g As Graphics
        Dim p As Pen
        Dim dp As Pen
        Dim b As SolidBrush
        Dim HLD1 As Long  ' These are used for keeping track of what is selected to be drawn.
        Dim HLD2 As Long

        p = New Pen(Color.Red)
        dp = New Pen(Color.Blue)
        b = New SolidBrush(Color.Blue)
        g = pnlPicture.CreateGraphics

        ' The user can draw the rectangle in any direction on the form
        ' This routine accounts for the direction arbitrary drawing and
        ' sets the Rectangle's points(x1,y1) and (x2,y2)

        ' If the x coordinate of the top-left corner (x1) is larger than the x coordinate of the bottom-right corner (x2), swap the values
        If x2 < x1 Then
            HLD1 = x1
            HLD2 = x2
            x1 = HLD2
            x2 = HLD1
        End If

        ' If the y coordinate of the top-left corner (y1) is larger than the y coordinate of the bottom-right corner (y2), swap the values
        If y2 < y1 Then
            HLD1 = y1
            HLD2 = y2
            y1 = HLD2
            y2 = HLD1
        End If

        ' Rectangle corners are stored in the order they were dragged. Sorting them above gives a
        ' top-left origin and non-negative sizes here.
        g.DrawRectangle(p, x1, y1, x2 - x1, y2 - y1)

        ' Draw second rectangle using different pen which will be selected if float is equal to ShapeIDNumber
        If DrawAreaAsSelected > -1 And DrawAreaAsSelected = ShapeIDNumber Then
            g.DrawRectangle(dp, x1, y1, x2 - x1, y2 - y1)
            g.FillRectangle(b, New Rectangle(x1, y1, x2 - x1, y2 - y1))
        End If

        p.Dispose()
        dp.Dispose()
        b.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Removes the list item at the cboShape index, then rebuilds cboShape from the remaining
    ''' titles so both stay aligned. Refresh clears the old drawing, and DrawExistingCoordinates
    ''' draws the rest at once instead of waiting for the timer.
    ''' </summary>
    Public Sub DeleteSelectedRegion()
        On Error Resume Next
        ' Delete the selected listview item
        lstMapProperties.Items(cboShape.SelectedIndex).Remove()

        ' Mark the document as dirty
        boolDirty = True

        ' Refresh the picture box to reflect the designated selected area is no longer on screen.
        pnlPicture.Refresh()

        ' Reset region selection box
        ResetRegionSelectionBox()

        ' Redraw the coordinates
        DrawExistingCoordinates()

        ' ResetRegionSelectionBox leaves no selection, so the first shape is selected again. When
        ' no shapes remain, the panel is hidden.
        If cboShape.Items.Count >= 1 Then
            ' Set the combobox index and refresh
            cboShape.SelectedIndex = 0
        Else
            pnlPropertyContainer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Index 0, the Open button, is left out so that opening stays available when no map is open.
    ''' </summary>
    Public Sub EnableToolbarButtons(ByVal EnabledState As Boolean)
        On Error Resume Next

        ' Enable toolbar buttons
        For index As Integer = 1 To tbrMain.Buttons.Count - 1
            tbrMain.Buttons(index).Enabled = EnabledState
        Next

        ' Enable menu items also
        mnuEdit.Visible = EnabledState
        mnuMapping.Visible = EnabledState

        mnuClose.Enabled = EnabledState
        mnuSave.Enabled = EnabledState
        mnuSaveContentsFileAs.Enabled = EnabledState
        cboShape.Enabled = EnabledState

        If EnabledState = False Then
            ' Disable the property containing panel
            pnlPropertyContainer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Called once a shape is finished. MouseMove draws previews only while ShapeOpen is True, so
    ''' this stops them.
    ''' </summary>
    Public Sub ResetToNewShape()
        On Error Resume Next
        ' A new shape is to be initiated. Set the variables to null values.

        ' Shape not being drawn
        ShapeOpen = False

        ' Set coords for both points to null
        CoordinatePoint1x = 0
        CoordinatePoint1y = 0
        CoordinatePoint2x = 0
        CoordinatePoint2y = 0
    End Sub

    Public Sub CloseOpenPolygon()
        On Error Resume Next
        Dim g As Graphics
        Dim p As Pen

        ' Close the open polygon
        p = New Pen(Color.Red)
        g = pnlPicture.CreateGraphics

        ' The closing segment runs from the last clicked point back to the first one.
        g.DrawLine(p, CoordinatePoint2x, CoordinatePoint2y, CoordinatePoint1x, CoordinatePoint1y)

        ' The shape is no longer open
        ShapeOpen = False

        ' Return the final x and y co-ordinates from the opening polygon for use in the listview
        lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text = lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text & CoordinatePoint1x & "," & CoordinatePoint1y & ","

        p.Dispose()
        g.Dispose()

        ' Reset values
        ResetToNewShape()
    End Sub

    ''' <summary>
    ''' A polygon in progress is closed before the tool changes, so it gets its closing point. Tools
    ''' 1 to 3 are toolbar buttons 5 to 7; buttons 0 to 4 are open, save, a separator, copy and a
    ''' separator.
    ''' </summary>
    Public Sub ToggleSelectionTool(ByVal SelectedTool As Integer)
        On Error Resume Next
        ' Toggle selected tool

        ' Check if there is a shape not formed. If there is a shape not formed, tidy up the last drawn shape.
        If ShapeOpen Then
            ' Close open shape based on shape type
            If RequestedTool = 3 Then
                CloseOpenPolygon()
            End If
        End If


        ' Set the RequestedTool variable to the selected tool
        RequestedTool = SelectedTool

        ' Synchronise the toolbar and the menu with the appropriate tool that has been selected.

        ' Go through the three mapping tools
        For ToolNumber As Integer = 1 To 3
            ' Check which button has been selected
            If ToolNumber = SelectedTool Then
                ' Push the button that has been selected
                tbrMain.Buttons(ToolNumber + 4).Pushed = True
            Else
                tbrMain.Buttons(ToolNumber + 4).Pushed = False
            End If
        Next

        ' Check menu item that has been selected
        If RequestedTool = 1 Then
            mnuEllipse.Checked = True
        Else
            mnuEllipse.Checked = False
        End If

        If RequestedTool = 2 Then
            mnuRectangle.Checked = True
        Else
            mnuRectangle.Checked = False
        End If

        If RequestedTool = 3 Then
            mnuPolygon.Checked = True
        Else
            mnuPolygon.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Adds a list item and a matching cboShape entry for a new shape. The subitems are 1 type code
    ''' (elli, rect or poly), 2 coordinates as "x,y," pairs starting empty, 3 title, 4 href, 5 alt
    ''' and 6 target. The title defaults to the combobox name, so a fourth shape drawn as a
    ''' rectangle is "Rectangle_Shape4". ShapeID counts every shape since the last close, deleted
    ''' ones included.
    ''' </summary>
    Public Sub CreateNewMapComponent(ByVal ImageComponentType As Integer)
        On Error Resume Next
        ' Add a new listview item
        ShapeID = ShapeID + 1

        ' Create a name for the new item
        Dim NewShapeName As String
        If ImageComponentType = 1 Then
            NewShapeName = "Circle_Shape" & ShapeID
        ElseIf ImageComponentType = 2 Then
            NewShapeName = "Rectangle_Shape" & ShapeID
        ElseIf ImageComponentType = 3 Then
            NewShapeName = "Polygon_Shape" & ShapeID
        End If

        ' Add the name to the combobox
        cboShape.Items.Add(NewShapeName)

        ' Add the listview item
        lstMapProperties.Items.Add(ShapeID)
        ' The new item is the last one, and ListItemBeingEdited points at it until the next shape
        ' is made.
        ListItemBeingEdited = lstMapProperties.Items.Count - 1

        ' Add new map component subitem values according to the image type
        If ImageComponentType = 1 Then
            lstMapProperties.Items(ListItemBeingEdited).SubItems.Add("elli")
        ElseIf ImageComponentType = 2 Then
            lstMapProperties.Items(ListItemBeingEdited).SubItems.Add("rect")
        Else
            ' Any type other than 1 or 2 is stored as a polygon.
            lstMapProperties.Items(ListItemBeingEdited).SubItems.Add("poly")
        End If

        ' Initial coordinate variables
        lstMapProperties.Items(ListItemBeingEdited).SubItems.Add("")

        ' Add further subitems to listview
        lstMapProperties.Items(ListItemBeingEdited).SubItems.Add(NewShapeName)
        lstMapProperties.Items(ListItemBeingEdited).SubItems.Add("")
        lstMapProperties.Items(ListItemBeingEdited).SubItems.Add("")
        lstMapProperties.Items(ListItemBeingEdited).SubItems.Add("")

        ' Shape is now being drawn
        ShapeOpen = True

        ' Mark the document as dirty
        boolDirty = True

        ' Modify the shape properties combobox selection to the item that has just been created
        cboShape.SelectedIndex = cboShape.Items.Count - 1

        ' Make sure that area is not selected
        DrawAreaAsSelected = -1
    End Sub

    ''' <summary>
    ''' Writes the four text boxes into the list item at the cboShape index. For that index to
    ''' match, cboShape and lstMapProperties must hold the same shapes in the same order. With
    ''' nothing selected the index is -1, and the writes fail and are skipped.
    ''' </summary>
    Public Sub UpdateAreaProperties()
        On Error Resume Next
        ' A value that differs from the list marks the document as dirty
        With lstMapProperties.Items(cboShape.SelectedIndex)
            boolDirty = boolDirty Or .SubItems(3).Text <> txtTagName.Text Or .SubItems(4).Text <> txtTagHyperlink.Text Or .SubItems(5).Text <> txtTagAlt.Text Or .SubItems(6).Text <> txtTagTarget.Text
        End With

        ' Put current values into the listview after the listview has been updated
        lstMapProperties.Items(cboShape.SelectedIndex).SubItems(3).Text = txtTagName.Text
        lstMapProperties.Items(cboShape.SelectedIndex).SubItems(4).Text = txtTagHyperlink.Text
        lstMapProperties.Items(cboShape.SelectedIndex).SubItems(5).Text = txtTagAlt.Text
        lstMapProperties.Items(cboShape.SelectedIndex).SubItems(6).Text = txtTagTarget.Text
    End Sub

    ''' <summary>
    ''' Rebuilds cboShape from the titles in subitem 3, one entry per list item in list order, which
    ''' keeps both index-aligned. Clearing the items leaves no selection, so callers set
    ''' SelectedIndex again.
    ''' </summary>
    Public Sub ResetRegionSelectionBox()
        On Error Resume Next
        ' Reset the region selection region

        ' Disable combobox
        cboShape.Enabled = False

        ' Empty the combobox
        cboShape.Items.Clear()

        ' Repopulate the combobox
        For counter As Integer = 0 To lstMapProperties.Items.Count - 1
            cboShape.Items.Add(Me.lstMapProperties.Items(counter).SubItems(3).Text)
        Next

        ' Enable the combobox
        cboShape.Enabled = True
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        On Error Resume Next
        ' Open an Imagination Image Map Coordinate File for editing (*.map)
        DisplayOpenDialog(True)
    End Sub

    Private Sub pnlPicture_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPicture.Resize
        On Error Resume Next
        ResizePictureAndRuler()
    End Sub

    Private Sub pnlPicture_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPicture.MouseMove
        On Error Resume Next
        ' Display the x and y coordinate of the mouse when it is moved over the display area
        ' Don't display the co-ordinates if an image file is currently being opened
        If OpeningFile Then
            Exit Sub
        End If

        statpnlMousePosition.Text = e.X & ", " & e.Y

        ' Draw on canvas when mouse is down and object is being drawn
        If ShapeOpen And e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Each mouse move wipes the last preview with Refresh and draws a new one from the
            ' fixed first corner to the cursor. Previews pass 0 as the shape number.
            ' DrawAreaAsSelected is -1 while a shape is drawn, because CreateNewMapComponent sets
            ' it after selecting the new entry, so a preview is never filled.
            If RequestedTool = 2 Then
                ' Delete existing object from prior to this event so that a new object can be redrawn after the mouse has moved
                pnlPicture.Refresh()

                ' Draw Rectangle
                DrawRectangle(CoordinatePoint1x, CoordinatePoint1y, e.X, e.Y, 0)
            ElseIf RequestedTool = 1 Then
                pnlPicture.Refresh()

                DrawEllipse(CoordinatePoint1x, CoordinatePoint1y, e.X, e.Y, 0)
            End If
        End If
    End Sub

    Private Sub pnlMdiBack_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMdiBack.Resize
        On Error Resume Next
        ResizePictureAndRuler()
    End Sub

    Private Sub lblNoOpenDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNoOpenDisplay.Click
        On Error Resume Next
        ' Open the open dialog
        DisplayOpenDialog(False)
    End Sub

    ''' <summary>
    ''' Ticks are measured from the ruler's own left edge. The ruler moves with pnlPicture when
    ''' scrolling, so the labels read as image coordinates. There is a short tick every 10 pixels
    ''' and a full tick with a label every 50.
    ''' </summary>
    Private Sub pnlRulerTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlRulerTop.Paint
        On Error Resume Next

        ' Draw Ruler
        ' Draw ruler on the top ruler
        Dim g As Graphics
        Dim p As Pen
        Dim counter As Long
        Dim CurrentLoc As String
        Dim f As Font
        Dim a As SolidBrush

        p = New Pen(Color.Black, 1)
        g = e.Graphics

        ' Font type is arial 8
        f = New Font("Arial", 8)

        ' Arial brush
        a = New SolidBrush(Color.Black)

        ' Draw a line every 10 pixels
        For counter = 0 To pnlRulerTop.Width Step 10
            If counter Mod 50 = 0 Then
                g.DrawLine(p, counter, 0, counter, 20)
                CurrentLoc = counter
                g.DrawString(CurrentLoc, f, a, counter, 0)
            Else
                g.DrawLine(p, counter, 15, counter, 20)
            End If
        Next

        p.Dispose()
        f.Dispose()
        a.Dispose()
    End Sub

    Private Sub pnlRulerLeft_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlRulerLeft.Paint
        On Error Resume Next
        ' Draw Ruler on the side ruler
        Dim g As Graphics
        Dim p As Pen
        Dim counter As Long
        Dim CurrentLoc As String
        Dim f As Font
        Dim a As SolidBrush
        Dim s As StringFormat

        p = New Pen(Color.Black, 1)
        g = e.Graphics

        ' Font type is arial 8
        f = New Font("Arial", 8)

        ' Arial brush
        a = New SolidBrush(Color.Black)

        ' Vertically aligned text
        s = New StringFormat
        s.FormatFlags = StringFormatFlags.DirectionVertical

        ' Draw a line every 10 pixels
        For counter = 0 To pnlRulerLeft.Height Step 10
            If counter Mod 50 = 0 Then
                g.DrawLine(p, 0, counter, 20, counter)
                CurrentLoc = counter
                g.DrawString(CurrentLoc, f, a, 0, counter, s)
            Else
                g.DrawLine(p, 15, counter, 20, counter)
            End If
        Next

        p.Dispose()
        f.Dispose()
        a.Dispose()
        s.Dispose()
    End Sub

    Private Sub tbrMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrMain.ButtonClick
        On Error Resume Next
        ' Indexes follow the order of tbrMain.Buttons in the designer. Indexes 2 and 4 are
        ' separators and have no action.
        Select Case tbrMain.Buttons.IndexOf(e.Button)
            Case 0
                ' Open image map file
                DisplayOpenDialog(False)
            Case 1
                ' Save Coordinate File 
                SaveExistingCoordinatesFile()
            Case 3
                ' Copy Coordinates
                CopyCoordinatesToClipboard()
            Case 5
                ' Mapping - Circle
                ToggleSelectionTool(1)
            Case 6
                ' Mapping - Rectangle
                ToggleSelectionTool(2)
            Case 7
                ' Mapping - Polygon
                ToggleSelectionTool(3)
        End Select
    End Sub

    ''' <summary>
    ''' The form stays hidden until the registration check passes. Declining activation ends the
    ''' program before anything else is set up.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' When the main program loads...

        ' Hide this form until after the license is checked
        Me.Hide()

        ' Check if registered
        If RegUser() = False Then
            ' Show form
            If Activation.ShowDialog = DialogResult.No Then
                ' Close the program if the activation was declined
                End

            End If
            ' User registered
        End If

        ' Show form
        Me.Show()

        ' Set the columns for the listview
        PopulateColumnsToRecordListBox()

        ' Set the applications tool to circle
        ToggleSelectionTool(1)

        ' Set the selected draw area to none
        DrawAreaAsSelected = -1

        Dim filename As String

        ' Command() returns the command-line arguments. A .map path there is opened as a
        ' coordinate file, and any other path as a picture.
        filename = Command()
        If filename <> "" Then
            ' Open the file
            OpenImageFile(filename)
        End If
    End Sub

    Private Sub mnuEllipse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEllipse.Click
        On Error Resume Next
        ' Toggle circle tool
        ToggleSelectionTool(1)
    End Sub

    Private Sub mnuRectangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRectangle.Click
        On Error Resume Next
        ' Toggle rectangle tool
        ToggleSelectionTool(2)
    End Sub

    Private Sub mnuPolygon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPolygon.Click
        On Error Resume Next
        ' Toggle polygon tool
        ToggleSelectionTool(3)
    End Sub

    Private Sub mnuCompanySite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCompanySite.Click
        On Error Resume Next
        ' Launch the company website
        System.Diagnostics.Process.Start("http://www.alnefen.com")
    End Sub

    Private Sub mnuEvmeTor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEvmeTor.Click
        On Error Resume Next
        ' Launch EvmeTor.NET 
        System.Diagnostics.Process.Start("http://www.evmetor.net")
    End Sub

    Private Sub pnlPicture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPicture.MouseDown
        On Error Resume Next
        ' If image is currently being opened, exit prematurely
        If OpeningFile Then
            Exit Sub
        End If

        Dim g As Graphics
        Dim p As Pen

        p = New Pen(Color.Red)
        g = pnlPicture.CreateGraphics

        ' A circle or rectangle starts on mouse down and is finished in pnlPicture_MouseUp.
        ' Refresh first wipes any earlier preview.
        If RequestedTool = 1 Then
            pnlPicture.Refresh()

            ' Map ellipse
            CreateNewMapComponent(1)

            ' Draw Ellipse
            CoordinatePoint1x = e.X
            CoordinatePoint1y = e.Y

        ElseIf RequestedTool = 2 Then
            pnlPicture.Refresh()

            ' Map Rectangle
            CreateNewMapComponent(2)

            ' Draw Rectangle
            CoordinatePoint1x = e.X
            CoordinatePoint1y = e.Y

        ElseIf RequestedTool = 3 Then
            ' The mouse's clicking behaves like a pen whereby an outline of the selected shape starts to appear when the later points
            ' are selected by the mouse.

            ' Mapping area information
            If ShapeOpen = False Then
                ' Create new shape
                CreateNewMapComponent(3)

                ' Draw Polygon
                lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text = lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text & e.X & "," & e.Y & ","
                ' The first point is kept in both point pairs. Point1 is used for the closing
                ' segment, and Point2 is the start of the next segment.
                CoordinatePoint1x = e.X
                CoordinatePoint1y = e.Y
                CoordinatePoint2x = e.X
                CoordinatePoint2y = e.Y
            Else
                ' Draw Polygon
                g.DrawLine(p, CoordinatePoint2x, CoordinatePoint2y, e.X, e.Y)
                ' Each later click draws a segment from the previous point and appends "x,y," to
                ' the stored list.
                lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text = lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text & e.X & "," & e.Y & ","
                ' This point becomes the start of the next segment.
                CoordinatePoint2x = e.X
                CoordinatePoint2y = e.Y
            End If
        End If
        p.Dispose()
        g.Dispose()
    End Sub

    Private Sub pnlPicture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPicture.MouseUp
        On Error Resume Next
        ' When the mouse button is released...
        ' If image is currently being opened, exit prematurely
        If OpeningFile Then
            Exit Sub
        End If

        ' Case 1. When tool = 2 and shape is open, the user is drawing a rectangle
        If RequestedTool = 2 And ShapeOpen Then
            ' Delete existing object from prior to this event so that a new object can be redrawn after the mouse has moved
            pnlPicture.Refresh()

            ' Draw Rectangle
            DrawRectangle(CoordinatePoint1x, CoordinatePoint1y, e.X, e.Y, 0)

            ' Add listview item co-ordinates
            lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text = CoordinatePoint1x & "," & CoordinatePoint1y & "," & e.X & "," & e.Y & ","

            ' Reset values for ellipse and polygon
            ResetToNewShape()

        ElseIf RequestedTool = 1 And ShapeOpen Then
            ' When tool = 1 and shape is open, the user is drawing an ellipse
            ' Delete existing object from prior to this event so that a new object can be redrawn after the mouse has moved
            pnlPicture.Refresh()

            ' Draw Ellipse
            Dim Point1x, Point2x, Point1y, Point2y, HLD As Long

            ' Assign variables to make it easier to develop the code
            Point1x = CoordinatePoint1x
            Point1y = CoordinatePoint1y
            Point2x = e.X
            Point2y = e.Y

            ' If the x coordinate of the top-left corner (x1) is larger than the x coordinate of the bottom-right corner (x2), swap the values
            If Point2x < Point1x Then
                HLD = Point2x
                Point2x = Point1x
                Point1x = HLD
            End If

            ' If the y coordinate of the top-left corner (y1) is larger than the y coordinate of the bottom-right corner (y2), swap the values
            If Point2y < Point1y Then
                HLD = Point2y
                Point2y = Point1y
                Point1y = HLD
            End If

            ' If the y co-ord is greater than the x, swap the coords to keep a true circle, which is constrained to the x axis.
            If Point2x > Point2y Then
                Point2y = Point2x - Point1x + Point1y
            ElseIf Point2x < Point2y Then ' If the x co-ord is greater than the y, swap the coords likewise.
                Point2x = Point2y - Point1y + Point1x
            End If


            ' Draw first ellipse
            DrawEllipse(Point1x, Point1y, Point2x, Point2y, 0)

            ' Add listview item co-ordinates
            lstMapProperties.Items(ListItemBeingEdited).SubItems(2).Text = Point1x & "," & Point1y & "," & Point2x & "," & Point2y & ","

            ' Reset values for ellipse and polygon
            ResetToNewShape()
        End If
    End Sub

    ''' <summary>
    ''' Windows raises MouseDown for both clicks of a double-click before this event, so the point
    ''' under the cursor has already been added to the polygon when it is closed.
    ''' </summary>
    Private Sub pnlPicture_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPicture.DoubleClick
        On Error Resume Next
        ' When double click...
        ' If image is currently being opened, exit prematurely
        If OpeningFile Then
            Exit Sub
        End If


        If ShapeOpen Then
            ' Double click only closes polygons
            If RequestedTool = 3 Then
                CloseOpenPolygon()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shapes are drawn with CreateGraphics, whose output the control does not keep, so every
    ''' Refresh erases them and this timer paints them all again. No Interval is set in the
    ''' designer, so it ticks at the Timer default of 100 ms.
    ''' </summary>
    Private Sub tmrRedrawCoords_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRedrawCoords.Tick
        On Error Resume Next
        ' Redraws existing coordinates
        DrawExistingCoordinates()
    End Sub

    ''' <summary>
    ''' Refresh wipes the drawn shapes, and the next timer tick draws them again with the new
    ''' selection highlighted.
    ''' </summary>
    Private Sub cboShape_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShape.SelectedIndexChanged
        On Error Resume Next
        ' Update the properties box when a new item is selected in the combobox

        ' Redraw the window
        pnlPicture.Refresh()

        ' Update property elements when there has been a change
        txtTagName.Text = lstMapProperties.Items(cboShape.SelectedIndex).SubItems(3).Text
        If lstMapProperties.Items(cboShape.SelectedIndex).SubItems(4).Text = "" Then
            txtTagHyperlink.Text = ""
        Else
            txtTagHyperlink.Text = lstMapProperties.Items(cboShape.SelectedIndex).SubItems(4).Text
        End If
        txtTagAlt.Text = lstMapProperties.Items(cboShape.SelectedIndex).SubItems(5).Text
        txtTagTarget.Text = lstMapProperties.Items(cboShape.SelectedIndex).SubItems(6).Text

        ' DrawAreaAsSelected holds a list index that DrawEllipse and DrawRectangle compare
        ' against; -1 means none.
        DrawAreaAsSelected = cboShape.SelectedIndex

        ' Enable the property dialog box if there is a shape selected in the combo box
        If cboShape.Text = "" Then
            pnlPropertyContainer.Visible = False
        Else
            pnlPropertyContainer.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only the title appears in cboShape, so only a changed title needs the rebuild; the old value
    ''' is captured in txtTagName_GotFocus. UpdateAreaProperties must run first because the rebuild
    ''' reads the titles from the list. The saved index is then reselected, which reloads the text
    ''' boxes through cboShape_SelectedIndexChanged.
    ''' </summary>
    Private Sub txtTagName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagName.LostFocus
        On Error Resume Next
        ' This determines previous contents of the text box when the user commences writing and no previous text existed previously or commenced erasing text from the property box.

        ' Check if text has been updated
        If txtTagName.Text = TempPropertiesComboBoxValue Then
            ' Text has not been updated, exit sub
            Exit Sub
        End If

        ' Update mapping listview with latest changes if the values are different
        Dim HLDValue As Integer

        ' Remember current index
        HLDValue = cboShape.SelectedIndex

        ' Update the region properties so that we can redraw the combobox
        UpdateAreaProperties()

        ' Refresh the region select combobox with the correct items
        ResetRegionSelectionBox()

        ' Return combobox to selected item
        cboShape.SelectedIndex = HLDValue
    End Sub

    ''' <summary>
    ''' Href, alt and target are not shown in cboShape, so they are written back without a rebuild.
    ''' </summary>
    Private Sub txtTagHyperlink_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagHyperlink.LostFocus
        On Error Resume Next
        ' If the text has finished being edited, update the location of the current type.
        UpdateAreaProperties()
    End Sub

    Private Sub txtTagAlt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagAlt.LostFocus
        On Error Resume Next
        ' If the text has finished being edited, update the location of the current type.
        UpdateAreaProperties()
    End Sub

    Private Sub txtTagTarget_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagTarget.LostFocus
        On Error Resume Next
        ' If the text has finished being edited, update the location of the current type.
        UpdateAreaProperties()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        On Error Resume Next
        ' Show the about form
        Dim frmA As New About
        frmA.ShowDialog(Me)
    End Sub

    Private Sub mnuSaveContentsFileAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveContentsFileAs.Click
        On Error Resume Next
        ' Save the image map file as a new file
        SaveCoordinatesFileAs()
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        On Error Resume Next
        ' Save the image map file
        SaveExistingCoordinatesFile()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        On Error Resume Next
        ' Closing the main form ends the program after frmMain_Closing has asked about unsaved changes
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel keeps the program open. Yes saves through SaveExistingCoordinatesFile, which shows
    ''' Save As when the map has no file yet.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error Resume Next

        Dim intreply As MsgBoxResult
        ' Ask user if they want to close the program with an image map still open

        ' Check if file is dirty
        If boolDirty Then
            intreply = MsgBox("Do you want to save changes to your image map?" & vbCrLf & vbCrLf & "- Choose 'Yes' to save changes." & vbCrLf & "- Choose 'No' to close this program without saving the changes." & vbCrLf & "- Choose 'Cancel' to return to the program without closing.", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel, "Save Image Map File")

            If intreply = vbYes Then ' The user has cast a vote in favour of saving the image map before closing.
                ' Call the function SaveChanges.
                SaveExistingCoordinatesFile()

                ' A save that was cancelled or failed leaves the map dirty and the program open
                e.Cancel = boolDirty
            ElseIf intreply = vbCancel Then ' The user has cast a vote to cancel the close operation
                e.Cancel = True

            End If
        End If
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        On Error Resume Next
        ' Create a new image map
        DisplayOpenDialog(False)
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        On Error Resume Next
        ' Copy the image map coordinates to the clipboard
        CopyCoordinatesToClipboard()
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        On Error Resume Next
        ' Close the currently open image map file
        CloseImageMap()
    End Sub


    Private Sub mnuHelpContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpContents.Click
        On Error Resume Next
        ' Display help for the Imagination Image Map Editor

        Dim Path As String

        Path = ReturnPathFromFile(System.Reflection.Assembly.GetExecutingAssembly.Location)

        ' The part after "::" names a topic inside the compiled help file.
        Dim CHMHtml As String = Path & "Imagination.chm::/topics/Index.htm"

        ' Call the html help function from the modLaunchHTMLHelp module
        HtmlHelp(Me.Handle.ToInt32, CHMHtml, HH_DISPLAY_TOPIC, 0)
    End Sub

    Private Sub txtTagName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagName.GotFocus
        On Error Resume Next
        ' Get the current value
        TempPropertiesComboBoxValue = txtTagName.Text
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so arrow keys reach this handler before child controls do.
    ''' Picture and rulers always move together by 10 pixels so they stay aligned. Up and Left work
    ''' only once the view has been moved down or right; otherwise any key puts that axis back to
    ''' its starting layout. Down and Right have no limit.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' This allows the user to manually adjust and scroll around the main screen
        ' Only allowed to move in a direction if the box in the direction is larger than the main display area

        If pnlRulerTop.Top < 0 Then
            If e.KeyCode = Keys.Up Then ' Up
                ' Move the picturebox up by 10 pixels
                pnlPicture.Top = pnlPicture.Top + 10
                pnlRulerTop.Top = pnlRulerTop.Top + 10
                pnlRulerCorner.Top = pnlRulerCorner.Top + 10
                pnlRulerLeft.Top = pnlRulerLeft.Top + 10
            End If
        Else
            pnlPicture.Top = 20
            pnlRulerTop.Top = 0
            pnlRulerCorner.Top = -1
            pnlRulerLeft.Top = 20
        End If

        ' Down
        If e.KeyCode = Keys.Down Then
            ' Move the picturebox down by 10 pixels
            pnlPicture.Top = pnlPicture.Top - 10
            pnlRulerTop.Top = pnlRulerTop.Top - 10
            pnlRulerCorner.Top = pnlRulerCorner.Top - 10
            pnlRulerLeft.Top = pnlRulerLeft.Top - 10
        End If

        If pnlRulerLeft.Left < 0 Then
            If e.KeyCode = Keys.Left Then ' Left
                ' Move the picturebox left by 10 pixels
                pnlPicture.Left = pnlPicture.Left + 10
                pnlRulerTop.Left = pnlRulerTop.Left + 10
                pnlRulerCorner.Left = pnlRulerCorner.Left + 10
                pnlRulerLeft.Left = pnlRulerLeft.Left + 10
            End If
        Else
            pnlPicture.Left = 20
            pnlRulerTop.Left = 20
            pnlRulerCorner.Left = -1
            pnlRulerLeft.Left = 0
        End If

        If e.KeyCode = Keys.Right Then ' Right
            ' Move the picturebox right by 10 pixels
            pnlPicture.Left = pnlPicture.Left - 10
            pnlRulerTop.Left = pnlRulerTop.Left - 10
            pnlRulerCorner.Left = pnlRulerCorner.Left - 10
            pnlRulerLeft.Left = pnlRulerLeft.Left - 10
        End If

        If e.KeyCode = Keys.Home Then ' Home!
            ReturnDrawingAreaToFirstPosition()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the picture from moving past its starting position at 20,20, and resets the rulers
    ''' with it.
    ''' </summary>
    Private Sub pnlPicture_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPicture.LocationChanged
        ' Make sure that the user can't scroll off the top of the screen
        If pnlPicture.Top > 20 Then
            pnlPicture.Top = 20
            pnlRulerTop.Top = 0
            pnlRulerCorner.Top = -1
            pnlRulerLeft.Top = 20
        End If

        ' Make sure that the screen can't be scrolled off the left side of the screen
        If pnlPicture.Left > 20 Then
            pnlPicture.Left = 20
            pnlRulerTop.Left = 20
            pnlRulerCorner.Left = -1
            pnlRulerLeft.Left = 0
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Delete the selected region
        DeleteSelectedRegion()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        ' Delete selected region
        DeleteSelectedRegion()
    End Sub

    Private Sub mnuWebHosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebHosting.Click
        On Error Resume Next
        ' Launch the web hosting page
        System.Diagnostics.Process.Start("http://www.alnefen.com/services/hosting/")
    End Sub
End Class
