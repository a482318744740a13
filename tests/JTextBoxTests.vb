''' <summary>
''' Checks jTextBox on a plain form. Text appended to it keeps its spaces, and its focus, key, click
''' and text events reach handlers attached from outside. A numeric box that allows blanks can take
''' focus and lose it while it is empty.
''' </summary>
Public Class JTextBoxTests

    <Fact>
    Public Sub TypedSpacesStayEventsReachTheFormAndAnAllowedBlankIsNoError()
        RunSta(Sub()
                   Dim frm As New Form
                   Dim box As New jTextBox
                   ' This box is numeric but allows blanks, so moving focus into it and back out
                   ' while it is empty must raise no error.
                   Dim blank As New jTextBox With {.IsANumber = True, .AllowBlank = True, .Top = 30}
                   frm.Controls.AddRange({box, blank})
                   Dim seen As New List(Of String)
                   AddHandler box.Enter, Sub() seen.Add("Enter")
                   AddHandler box.GotFocus, Sub() seen.Add("GotFocus")
                   AddHandler box.TextChanged, Sub() seen.Add("TextChanged")
                   AddHandler box.KeyDown, Sub() seen.Add("KeyDown")
                   AddHandler box.Click, Sub() seen.Add("Click")
                   AddHandler box.LostFocus, Sub() seen.Add("LostFocus")
                   frm.Show()
                   box.Focus()
                   Application.DoEvents()
                   box.AppendText("Sample ")
                   box.AppendText("Lab")
                   Press(frm, Keys.End)
                   ' OnClick is protected, so reflection raises Click without a mouse position.
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                   Assert.Equal("Sample Lab", box.Text)
                   blank.Focus()
                   Application.DoEvents()
                   box.Focus()
                   Application.DoEvents()
                   ' The names are deduplicated and sorted, so the check covers only which events
                   ' fired, not how often or in what order.
                   Assert.Equal({"Click", "Enter", "GotFocus", "KeyDown", "LostFocus", "TextChanged"}, seen.Distinct.OrderBy(Function(x) x).ToArray)
                   frm.Close()
               End Sub)
    End Sub

End Class
