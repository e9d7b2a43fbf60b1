<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one UI thread, as the program's forms expect, and answers the modal dialogs
''' that open meanwhile from a timer on that thread. Also makes the files the tests open.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private WithEvents Pump As Timer
    Private LastAnswered As Form
    Private AnswerFailure As Exception
    Private Main As frmMain
    ''' <summary>The texts of the message boxes answered in the current run.</summary>
    Friend ReadOnly Messages As New List(Of String)

    Sub New()
        ' The evaluation count lives under HOME, which the test command points at a new, empty
        ' folder, so that the first start in this run is a fresh one.
        If GetSetting("ImaginationImageMapEditor", "Settings", "Remaining", "") <> "" Then
            Throw New InvalidOperationException("Run the tests with HOME pointing at a new, empty folder, as the README says.")
        End If
        Dim worker As New Threading.Thread(
            Sub()
                Pump = New Timer With {.Interval = 50, .Enabled = True}
                For Each item In Work.GetConsumingEnumerable()
                    item()
                Next
            End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
    End Sub

    ''' <summary>Runs body on the UI thread; answers are given, in order, to the dialogs it opens.</summary>
    Sub Run(body As Action, ParamArray answersInOrder() As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim done As New Threading.ManualResetEventSlim()
        Work.Add(Sub()
                     Answers.Clear()
                     Messages.Clear()
                     LastAnswered = Nothing
                     AnswerFailure = Nothing
                     For Each answer In answersInOrder
                         Answers.Enqueue(answer)
                     Next
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     If failure Is Nothing Then failure = AnswerFailure
                     If failure Is Nothing AndAlso Answers.Count > 0 Then failure = New Exception(Answers.Count & " expected dialog(s) did not open")
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The UI thread is stuck")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Pump_Tick(sender As Object, e As EventArgs) Handles Pump.Tick
        Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is LastAnswered Then Return
        LastAnswered = dialog
        If dialog Is Nothing Then Return
        Dim answer = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        ' Answered after this tick, so that a dialog which the answer opens is answered too
        dialog.BeginInvoke(New Action(
            Sub()
                Try
                    If answer Is Nothing Then Throw New Exception("Unexpected dialog: " & TextOf(dialog))
                    answer(dialog)
                Catch ex As Exception
                    If AnswerFailure Is Nothing Then AnswerFailure = ex
                    dialog.DialogResult = DialogResult.Cancel
                End Try
            End Sub))
    End Sub

    ''' <summary>The text of a message box (Mono draws it itself), or else the dialog's caption.</summary>
    Function TextOf(dialog As Form) As String
        Dim field = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog)))
    End Function

    ''' <summary>Answers a message box with the given button, recording its text.</summary>
    Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(dialog)
                   Messages.Add(TextOf(dialog))
                   dialog.DialogResult = result
               End Sub
    End Function

    ''' <summary>Clicks the named button of the dialog.</summary>
    Function Click(name As String) As Action(Of Form)
        Return Sub(dialog) CType(dialog.Controls.Find(name, True)(0), Button).PerformClick()
    End Function

    ''' <summary>Types a path into a file dialog and accepts it.</summary>
    Function Choose(path As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = "Open" OrElse button.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Starts the program's main form as the program does, continuing the evaluation (its notice is
    ''' recorded in Messages). Command() holds the test host's own arguments here, which the form
    ''' opens as a file that cannot be found.
    ''' </summary>
    Function StartMain() As frmMain
        Run(Sub()
                If Main IsNot Nothing Then
                    Main.boolDirty = False
                    Main.Dispose()
                End If
                Main = New frmMain
                Main.Show()
            End Sub,
            Sub(dialog)
                Messages.Add(CType(dialog, frmEvaluation).lblUsesRemaining.Text)
                Click("cmdContinue")(dialog)
            End Sub, Reply(DialogResult.OK))
        Return Main
    End Function

    ''' <summary>Raises a control's event through its protected On... method, as a user's action does.</summary>
    Sub Raise(target As Control, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Function NewFolder() As String
        NewFolder = IO.Path.Combine(IO.Path.GetTempPath(), "imagination-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(NewFolder)
    End Function

    ''' <summary>A white 120x80 picture in a new folder.</summary>
    Function Picture() As String
        Picture = IO.Path.Combine(NewFolder(), "picture.png")
        Using image As New Drawing.Bitmap(120, 80)
            image.Save(Picture, Drawing.Imaging.ImageFormat.Png)
        End Using
    End Function

    ''' <summary>The lines of a .map file for the picture: a circle, a rectangle and a polygon.</summary>
    Function MapText(picturePath As String) As String
        Return "Imagination Image Map Editor Coordinate File (File version 1.0.0)" & vbCrLf &
            "Download the program to edit this image map file at http://www.elvonex.com/imagination.html" & vbCrLf &
            "SOURCE FILE: " & picturePath & vbCrLf &
            "elli" & vbTab & "10,20,50,60," & vbTab & "Sun" & vbTab & "sun.html" & vbTab & "The sun" & vbTab & "_blank" & vbCrLf &
            "rect" & vbTab & "60,10,100,40," & vbTab & "Box" & vbTab & vbTab & vbTab & vbCrLf &
            "poly" & vbTab & "5,5,30,5,20,30,5,5," & vbTab & "Tri" & vbTab & "tri.html" & vbTab & vbTab & "_self" & vbCrLf
    End Function

    ''' <summary>A .map file holding MapText, beside its picture.</summary>
    Function MapFile() As String
        Dim source = Picture()
        MapFile = IO.Path.Combine(IO.Path.GetDirectoryName(source), "regions.map")
        IO.File.WriteAllText(MapFile, MapText(source))
    End Function

    ''' <summary>The list rows, subitems joined by "|".</summary>
    Function Rows(main As frmMain) As String()
        Return main.lstMapProperties.Items.Cast(Of ListViewItem)().Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(s) s.Text))).ToArray()
    End Function
End Module
