Option Strict Off
Option Explicit On
Public Class frmEvaluation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' EditRest counts this start's use and fills lblUsesRemaining. AlreadyStarted keeps a run from
    ''' counting more than once when the dialog is shown again.
    ''' </summary>
    Private Sub frmEvaluation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not AlreadyStarted Then
            AlreadyStarted = True
            EditRest()
        End If
    End Sub

    Private Sub cmdContinue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContinue.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' frmMain_Load ends the program when the evaluation is declined
        Me.DialogResult = DialogResult.No
    End Sub

    ''' <summary>
    ''' Closing the window in any other way than Continue or a registration declines, as Close does.
    ''' </summary>
    Private Sub frmEvaluation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.DialogResult <> DialogResult.OK Then
            Me.DialogResult = DialogResult.No
        End If
    End Sub

    Private Sub cmdRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRegister.Click
        If IsRegistrationGenuine() Then
            ' Record the registration so that RegUser finds it at the next start
            Rec(txtUserName.Text, txtSet1.Text & "-" & txtSet2.Text & "-" & txtSet3.Text & "-" & txtSet4.Text)
            Me.DialogResult = DialogResult.OK
        Else
            MsgBox("The user name and registration key do not match. Please check them and try again.", MsgBoxStyle.Exclamation, "Invalid Registration Key")
        End If
    End Sub

    ''' <summary>
    ''' Runs only once the evaluation has expired (EditRest enables it) and flashes the notice.
    ''' </summary>
    Private Sub tmrExpired_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrExpired.Tick
        lblUsesRemaining.Visible = Not lblUsesRemaining.Visible
    End Sub
End Class
