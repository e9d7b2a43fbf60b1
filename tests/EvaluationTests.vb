''' <summary>
''' Checks the evaluation dialog that opens at start-up: a fresh count shows twenty uses, while an
''' exhausted count or a wrong key ends in DialogResult.No with nothing recorded. The tests that
''' replace Activation restore it in Finally, so later StartMain calls show the program's own dialog
''' again.
''' </summary>
Public Class EvaluationTests
    <Fact>
    Sub FreshStartShowsTwentyUsesAndContinueOpensTheEditor()
        Dim main = StartMain()
        ' StartMain's answer recorded the uses label as the run's first message.
        Assert.Equal("You have 20 uses remaining.", Messages.First())
        Assert.True(main.Visible)
        ' Before a picture is opened, only the File and Help menus are shown.
        Assert.Equal({"&File", "&Help"}, main.Menu.MenuItems.Cast(Of MenuItem)().Where(Function(item) item.Visible).Select(Function(item) item.Text))
    End Sub

    <Fact>
    Sub ExpiredEvaluationOffersOnlyCloseAndAnyCloseDeclines()
        StartMain()
        Dim original = Activation
        Dim offered As New List(Of String)
        Dim answers As New List(Of DialogResult)
        Try
            Run(Sub()
                    ' Use up every start that is left, then start again twice
                    Activation = New frmEvaluation
                    ' A fresh count starts at 20, so 21 more uses exhaust it however many starts
                    ' earlier tests have used.
                    For start = 1 To 21
                        EditRest()
                    Next
                    For Each closing In {"button", "window"}
                        Activation = New frmEvaluation
                        ' With AlreadyStarted cleared, Load counts a use again, as at a real
                        ' start.
                        AlreadyStarted = False
                        ' The first dialog is declined with Close and the second by closing its
                        ' window; the Closing handler turns both into No.
                        answers.Add(Activation.ShowDialog())
                    Next
                End Sub,
                Sub(dialog)
                    Dim evaluation = CType(dialog, frmEvaluation)
                    ' Only the first dialog is recorded. An expired evaluation hides Continue,
                    ' keeps Close and runs the flashing timer.
                    offered.Add(evaluation.lblUsesRemaining.Text & "|" & evaluation.cmdContinue.Visible & "|" & evaluation.cmdClose.Visible & "|" & evaluation.tmrExpired.Enabled)
                    evaluation.cmdClose.PerformClick()
                End Sub,
                Sub(dialog) dialog.Close())
        Finally
            Activation = original
            ' AlreadyStarted is set again so that later starts in this run count no more uses.
            AlreadyStarted = True
        End Try
        Assert.Equal("Your evaluation period has expired.|False|True|True", offered.Single())
        Assert.Equal("No,No", String.Join(",", answers))
    End Sub

    <Fact>
    Sub WrongKeyIsRefusedAndNothingIsRecorded()
        StartMain()
        Dim original = Activation
        Dim nameAfter As String = Nothing
        Dim answer As DialogResult
        Try
            Run(Sub()
                    Activation = New frmEvaluation
                    answer = Activation.ShowDialog()
                End Sub,
                Sub(dialog)
                    Dim evaluation = CType(dialog, frmEvaluation)
                    evaluation.txtUserName.Text = "Test User"
                    For Each box In {evaluation.txtSet1, evaluation.txtSet2, evaluation.txtSet3, evaluation.txtSet4}
                        box.Text = "0000"
                    Next
                    ' The wrong key brings up a message box and leaves the dialog open with the
                    ' name still typed, until the last answer closes it.
                    evaluation.cmdRegister.PerformClick()
                End Sub,
                Reply(DialogResult.OK),
                Sub(dialog)
                    nameAfter = CType(dialog, frmEvaluation).txtUserName.Text
                    dialog.Close()
                End Sub)
        Finally
            Activation = original
        End Try
        Assert.Equal("The user name and registration key do not match. Please check them and try again.", Messages.Single())
        Assert.Equal("Test User", nameAfter)
        Assert.Equal(DialogResult.No, answer)
        ' Rec runs only for a genuine key, so no user or code is stored and RegUser stays False.
        Assert.Equal("", ReturnUser())
        Assert.Equal("", ReturnRegCode())
        Assert.False(RegUser())
    End Sub
End Class
