Module FileProcess

    '********************************************************************************
    'This function checks for the existence of a file. It returns true if the file exists.
    'It returns false if the file does not exist.
    '********************************************************************************

    Public FileLocation As String

    ''' <summary>
    ''' Late bound to the Scripting.FileSystemObject COM class, so that class must be registered on
    ''' the machine.
    ''' </summary>
    Public Function CheckIfFileExists(ByRef DetermineFilePath As String) As Boolean
        On Error Resume Next

        Dim objSystemObject
        objSystemObject = CreateObject("Scripting.FileSystemObject")

        If objSystemObject.FileExists(DetermineFilePath) = True Then
            CheckIfFileExists = True
        Else
            CheckIfFileExists = False
        End If
    End Function

    '********************************************************************************
    'This function determines if a registration is genuine.
    '********************************************************************************
    Public Function IsRegistrationGenuine() As Boolean
        On Error Resume Next
        ' The key is the four txtSet boxes joined in order with hyphens, for example
        ' "AB12-CD34-EF56-GH78". The name is passed in parentheses, as a copy, because
        ' CheckRegCode pads its ByRef name argument and would write the padding back to the box.
        If CheckRegCode((Activation.txtUserName.Text), Activation.txtSet1.Text & "-" & Activation.txtSet2.Text & "-" & Activation.txtSet3.Text & "-" & Activation.txtSet4.Text) Then
            IsRegistrationGenuine = True
        Else
            IsRegistrationGenuine = False
        End If
    End Function

    ''' <summary>
    ''' For "C:\Docs\map.gif" the name "map.gif" takes the last 7 of 15 characters, so the first 8,
    ''' "C:\Docs\", are returned with the trailing backslash. With no backslash the whole path is the
    ''' name and an empty string comes back.
    ''' </summary>
    Public Function ReturnPathFromFile(ByVal RequestedFileName As String) As String
        On Error Resume Next
        Dim FilePosition As Integer
        Dim JustFileName As String
        'Retrieve the file name by itself....
        JustFileName = StripFileNamePath(RequestedFileName)

        'Lets determine the length of the request.... this will give us the length of text
        'we wish to peel from the RequestedFileName variable
        'Now lets remove the file name....
        'lets determine file position: the name is the end of the path, not its first occurrence
        FilePosition = Len(RequestedFileName) - Len(JustFileName)
        ReturnPathFromFile = Mid(RequestedFileName, 1, FilePosition)
    End Function
    'gets a filename extension.
    Public Function GetFileExtension(ByVal Filename As String)
        Dim x As Integer
        Dim y As Integer
        On Error Resume Next
        'Starts from the last char in the string and works backwards
        For x = Len(Filename) To 1 Step -1
            'If finds a match the x becomes the position of the last "."
            If Mid(Filename, x, 1) = "." Then
                Exit For
            End If
        Next x
        'Looks for the last "\" in the filename
        For y = Len(Filename) To 1 Step -1
            If Mid(Filename, y, 1) = "\" Then
                'If the last "." is before the last "\" then the filename has no extension
                If y > x Then
                    Exit Function
                End If
                Exit For
            End If
        Next y
        'If there is no extension.... nothing is returned
        If x = 0 Then
            Exit Function
        Else
            'Returns the extension (from the last period plus 1)
            'to the end of the string
            GetFileExtension = Mid(Filename, x + 1, Len(Filename) - x)
        End If
    End Function

    ''' <summary>
    ''' Only backslashes are treated as separators. With none, FilePath comes back unchanged.
    ''' "C:\Docs\map.gif" gives "map.gif", and a trailing backslash gives an empty string.
    ''' </summary>
    Public Function StripFileNamePath(ByVal FilePath As String) As String
        On Error Resume Next
        Dim SlashPosition As Integer

        StripFileNamePath = FilePath
        Dim oldindex As Integer = InStr(FilePath, "\")
        Do While oldindex <> 0
            SlashPosition = oldindex
            ' Returns the location in the string of the first occurance
            ' of "\" beginning the search at the first charcter
            ' beyond the last found "\".  Thus we are slowly
            ' moving forward though the string looking for "\"
            oldindex = InStr(oldindex + 1, FilePath, "\")
        Loop
        If SlashPosition > 0 Then
            StripFileNamePath = Mid(FilePath, SlashPosition + 1)
        End If
    End Function


End Module
