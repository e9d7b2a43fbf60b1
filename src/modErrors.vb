Option Strict Off
Option Explicit On
Module modErrors

    Public Const gStr_CTRLNAME_COLOURSEL = "picColourSel"
    Public Const gShr_VALUE As Short = 38
    ''' <summary>
    ''' Shows one message box for a runtime error number, usually Err.Number. Case Else shows
    ''' Err.Description, so call this before Err is cleared or replaced, or the text will not match
    ''' ErrType. ErrType is only read, never assigned.
    ''' </summary>
    Function GeneralFileError(ByRef ErrType As Short) As Short

        'NOTE: On entry, ErrType = Err.Number

        Select Case ErrType

            Case 71

                MsgBox("The disk is not ready. Make sure that a disk is available.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "Disk Not Ready!")

            Case 68

                MsgBox("The path does not exist.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "Invalid Path!")

            Case 57

                MsgBox("An internal disk error occurred.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "Internal Disk Error!")

            Case 61

                MsgBox("The disk is full. Please replace the disk, create more free space, or specify a new drive.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "Disk Is Full!")

            ' 64 and 52 both show the illegal file name message.
            Case 64, 52

                MsgBox("You can not use that file name.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "Illegal File Name")

            ' Same text as 68, but with a different title.
            Case 76

                'Can't find the file, path, or network share

                MsgBox("The path does not exist.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "Path Not Found")

            Case 54

                MsgBox("The file can not be opened for that type of access.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "Bad File Mode")

            Case 55

                MsgBox("The file is already open. If it is open in another application, try closing it.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "File Already Open")

            Case 62

                MsgBox("The file is corrupt, or is in the wrong format.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "File Corrupt")

            Case 53

                MsgBox("The file could not be found.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "File Not Found")

            Case 58

                MsgBox("The file already exists.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "File Already Exists")

            Case 67

                MsgBox("There are too many files open." & vbCrLf & "Please close some, and try again.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "Too Many Files Open")

            Case 7

                MsgBox("There is not enough memory to complete the operation." & vbCrLf & "Please close some applications, and then try again.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "Out of Memory")

            Case 70

                'Access error while trying to write to a file

                MsgBox("An attempt was made to write to a write-protected disk, or a locked file." & vbCrLf & "The operation could not be completed.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "Can Not Write to File")

            Case 75

                MsgBox("The file could not be opened." & vbCrLf & "The path specified may not exist, or the file may be read-only.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "Path/File Access Error")

            Case Else

                MsgBox("Unknown error:" & vbCrLf & Err.Description, CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, MsgBoxStyle), "Unknown Error")

        End Select

    End Function

    ''' <summary>
    ''' Only error numbers 7 and 31001 show a message. Any other number returns with nothing shown.
    ''' </summary>
    Function GeneralErrorHandler(ByRef ErrNumber As Short) As Short

        Dim eT As Object
        Dim c2, c3 As String

        c2 = vbCrLf
        eT = ErrNumber

        Select Case eT

            ' Both numbers are treated as out of memory and show the same message.
            Case 7, 31001 'Out of memory
                c3 = "There is insufficient memory to complete this operation." & " You might need to close some documents before you continue."
                MsgBox(c3, CType(MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MsgBoxStyle), "Insufficient Memory")

        End Select


    End Function
End Module
