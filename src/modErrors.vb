' Turns Visual Basic run-time error numbers into message boxes for the user. GeneralFileError
' covers disk and file errors, giving each matched number its own wording, icon and title.
' GeneralErrorHandler reacts only to memory errors. Callers pass Err.Number from inside their own
' error handler, and each call shows at most one modal box, logging nothing and raising nothing.
Option Strict Off
Option Explicit On
Module modErrors

    Public Const gStr_CTRLNAME_COLOURSEL = "picColourSel"
    Public Const gShr_VALUE As Short = 38
    ''' <summary>
    ''' ErrType picks the case, and MsgBox blocks until the user clicks OK, so the caller resumes
    ''' only after the message is dismissed.
    ''' </summary>
    Function GeneralFileError(ByRef ErrType As Short) As Short

        'NOTE: On entry, ErrType = Err.Number

        Select Case ErrType

            Case 71

                MsgBox("The disk is not ready. Make sure that a disk is available.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Disk Not Ready!")

            Case 68

                MsgBox("The path does not exist.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Invalid Path!")

            Case 57

                MsgBox("An internal disk error occurred.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Internal Disk Error!")

            Case 61

                MsgBox("The disk is full. Please replace the disk, create more free space, or specify a new drive.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Disk Is Full!")

            ' Bad file name (64) and bad file name or number (52) share one message.
            Case 64, 52

                MsgBox("You can not use that file name.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Illegal File Name")

            ' Uses the same text as 68 but a different title, so the two cases can be told apart
            ' only by the caption.
            Case 76

                'Can't find the file, path, or network share

                MsgBox("The path does not exist.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Path Not Found")

            Case 54

                MsgBox("The file can not be opened for that type of access.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Bad File Mode")

            Case 55

                MsgBox("The file is already open. If it is open in another application, try closing it.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "File Already Open")

            Case 62

                MsgBox("The file is corrupt, or is in the wrong format.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "File Corrupt")

            Case 53

                MsgBox("The file could not be found.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "File Not Found")

            Case 58

                MsgBox("The file already exists.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "File Already Exists")

            Case 67

                MsgBox("There are too many files open." & vbCrLf & "Please close some, and try again.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Too Many Files Open")

            Case 7

                MsgBox("There is not enough memory to complete the operation." & vbCrLf & "Please close some applications, and then try again.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Out of Memory")

            Case 70

                'Access error while trying to write to a file

                MsgBox("An attempt was made to write to a write-protected disk, or a locked file." & vbCrLf & "The operation could not be completed.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Can Not Write to File")

            Case 75

                MsgBox("The file could not be opened." & vbCrLf & "The path specified may not exist, or the file may be read-only.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Path/File Access Error")

            ' The text comes from the global Err object, not from ErrType. If the caller's handler
            ' has already reset Err, for example through Resume or a new On Error, the description
            ' shown no longer matches the number passed in.
            Case Else

                MsgBox("Unknown error:" & vbCrLf & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Unknown Error")

        End Select

    End Function

    ''' <summary>
    ''' Only out of memory, as error 7 or 31001, gets a message. Every other number returns without
    ''' showing anything, so callers must report other errors themselves.
    ''' </summary>
    Function GeneralErrorHandler(ByRef ErrNumber As Short) As Short

        Dim Message As String

        Select Case ErrNumber

            Case 7, 31001 'Out of memory
                Message = "There is insufficient memory to complete this operation." & " You might need to close some documents before you continue."
                MsgBox(Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Insufficient Memory")

        End Select


    End Function
End Module
