''' <summary>Runs the program's forms in tests: on their own STA thread, from the program's
''' start, with the modal dialogs they open answered by the test.</summary>
Module UiHelper

    Public ReadOnly AppDir As String = AppDomain.CurrentDomain.BaseDirectory

    Public Function DataFile(ByVal name As String) As String
        Return Path.Combine(AppDir, "data", name)
    End Function

    Public Sub RunSta(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Answers.Clear()
                                              AnswerFailure = Nothing
                                              AnswerTimer = New Timer With {.Interval = 100}
                                              AnswerTimer.Start()
                                              body()
                                              If AnswerFailure IsNot Nothing Then failure = AnswerFailure
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("A dialog was left open")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString, failure)
    End Sub

    Private ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))
    Private WithEvents AnswerTimer As Timer

    ''' <summary>Queues the answer to the next modal dialog: the first text box gets text when
    ''' one is given, then the button whose caption is button is clicked, after the timer's tick,
    ''' so that a dialog the click opens is answered too. inspect sees the dialog first.</summary>
    Public Sub Answer(ByVal button As String, Optional ByVal text As String = Nothing, Optional ByVal inspect As Action(Of Form) = Nothing)
        Answers.Enqueue(Function(f As Form)
                            If inspect IsNot Nothing Then inspect(f)
                            Dim all As List(Of Control) = AllControls(f)
                            If text IsNot Nothing Then all.Find(Function(c) TypeOf c Is TextBox AndAlso c.Enabled AndAlso Not CType(c, TextBox).ReadOnly).Text = text
                            Dim b As Control = all.Find(Function(c) TypeOf c Is Button AndAlso c.Text.Replace("&", "") = button)
                            If b Is Nothing Then Throw New InvalidOperationException("No button " & button & " on " & f.Text)
                            b.BeginInvoke(New MethodInvoker(AddressOf CType(b, Button).PerformClick))
                            Return True
                        End Function)
    End Sub

    Private AnswerFailure As Exception
    Private UnansweredTicks As Integer

    ''' <summary>Answers the open modal dialog; a dialog left unanswered for two seconds, or an
    ''' answer that fails, is closed and fails the test.</summary>
    Private Sub AnswerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles AnswerTimer.Tick
        Dim dialog As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal And f.Visible Then dialog = f
        Next
        If dialog Is Nothing Then Exit Sub
        Try
            If Answers.Count > 0 Then
                UnansweredTicks = 0
                Answers.Dequeue()(dialog)
            Else
                UnansweredTicks += 1
                If UnansweredTicks < 20 Then Exit Sub
                UnansweredTicks = 0
                Throw New InvalidOperationException("Unexpected dialog: " & DialogText(dialog))
            End If
        Catch ex As Exception
            If AnswerFailure Is Nothing Then AnswerFailure = ex
            dialog.Close()
        End Try
    End Sub

    ''' <summary>The texts a dialog shows; Mono's MessageBox draws its message itself.</summary>
    Public Function DialogText(ByVal f As Form) As String
        Dim field As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim text As String = If(field Is Nothing, "", CStr(field.GetValue(f)))
        Return text & " " & String.Join(" ", AllControls(f).ConvertAll(Function(c) c.Text))
    End Function

    Public Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim res As New List(Of Control)
        For Each c As Control In parent.Controls
            res.Add(c)
            res.AddRange(AllControls(c))
        Next
        Return res
    End Function

    ''' <summary>Starts the main window as the program does, from a fresh trial, closing the
    ''' registration warning; startFile is the program's first argument, moreAnswers queues
    ''' the answers to the dialogs that follow.</summary>
    Public Function StartMain(Optional ByVal startFile As String = Nothing, Optional ByVal moreAnswers As Action = Nothing) As frmMain
        File.Delete(Path.Combine(AppDir, "FileBuilder.config.pdb"))
        Dim frm As New frmMain
        frm.StartFile = startFile
        Answer("Close")
        If moreAnswers IsNot Nothing Then moreAnswers()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Edits grid cell (row, col) as a user types into it, then leaves the cell
    ''' unless leave is False.</summary>
    Public Sub EditCell(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer, ByVal text As String, Optional ByVal leave As Boolean = True)
        g.CurrentCell = g.Rows(row).Cells(col)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        If leave Then g.EndEdit()
    End Sub

    ''' <summary>Presses key as a user does: the control that has the focus gets it, and none
    ''' when no control has.</summary>
    Public Sub Press(ByVal frm As Form, ByVal key As Keys)
        Dim target As Control = AllControls(frm).Find(Function(c) c.Focused)
        If target Is Nothing Then Exit Sub
        Dim m As Message = Message.Create(target.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        If Not target.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {m})
        Application.DoEvents()
    End Sub

    ''' <summary>Saves through File > Save under a new working file and reads the file back.</summary>
    Public Function SaveAndRead(ByVal frm As frmMain) As DataClass
        Dim target As String = Path.Combine(Path.GetTempPath, "fb_test_saved.ies")
        frm.CheckBox2.Checked = False
        frm.CheckBox3.Checked = False
        frm.Text_SaveAs.Text = target
        frm.mSave.PerformClick()
        Dim back As New PhotomCtl
        Assert.True(back.ReadFile(target))
        Return back.Data
    End Function

End Module
