Option Strict Off
Option Explicit On
''' <summary>
''' Dialog that shows the running assembly's file version, offers clickable labels and a button that
''' each open a fixed web page, and has an OK button that closes it.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If the version lookup fails, the error is skipped and the label keeps the text it was
        ' given at design time.
        On Error Resume Next

        lblProductVersion.Text = "Product Version: " & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart

    End Sub


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        On Error Resume Next

        Me.Close()

    End Sub

    Private Sub lblMMASite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMMASite.Click

        On Error Resume Next

        ' The address opened here is fixed in code, not read from the label text, so changing one
        ' needs the same change to the other.
        System.Diagnostics.Process.Start("http://www.vendor.example")

    End Sub

    ''' <summary>
    ''' As in the other link handlers, any failure to start the browser is silently ignored.
    ''' </summary>
    Private Sub lblSupportBase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblSupportBase.Click

        On Error Resume Next

        System.Diagnostics.Process.Start("http://www.helpdesk.example")

    End Sub

    ''' <summary>
    ''' Only opens the updates page in a browser, with no download or version check in the
    ''' application itself.
    ''' </summary>
    Private Sub cmdUpdates_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdates.Click

        On Error Resume Next

        System.Diagnostics.Process.Start("http://www.vendor-au.example/support/updates/imagination.php")

    End Sub
End Class
