''' <summary>
''' Stand-in for the Windows scripting component Scripting.FileSystemObject, which is not to be had
''' here. CreateObject("Scripting.FileSystemObject") finds this class by its ProgId. It holds only
''' the members the program calls, and they work on the real file system.
''' </summary>
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject

    Public Function FileExists(ByVal FileSpec As String) As Boolean
        Return System.IO.File.Exists(FileSpec)
    End Function

    ''' <summary>
    ''' The stream's WriteLine and Close stand in for those of the component's text stream, whose
    ''' lines end in a carriage return and line feed.
    ''' </summary>
    Public Function CreateTextFile(ByVal FileName As String, ByVal Overwrite As Boolean) As System.IO.StreamWriter
        CreateTextFile = New System.IO.StreamWriter(New System.IO.FileStream(FileName, If(Overwrite, System.IO.FileMode.Create, System.IO.FileMode.CreateNew)))
        CreateTextFile.NewLine = vbCrLf
    End Function
End Class
