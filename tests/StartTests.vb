''' <summary>
''' Starts the main form with no settings file and no trial file. The registration dialog must come
''' first with a trial warning, and after it closes the form must show its four tabs with the save
''' controls placed inside the Finish tab.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsRegistrationThenTheFourTabs()
        RunSta(Sub()
                   Dim warning As String = ""
                   File.Delete(Path.Combine(AppDir, "FileBuilder.config"))
                   File.Delete(Path.Combine(AppDir, "FileBuilder.config.pdb"))
                   Dim frm As New frmMain
                   ' Label2 is found by name among the dialog's controls, and its text is joined
                   ' to the dialog title so that either one can carry the word trial.
                   Answer("Close", inspect:=Sub(f) warning = f.Text & ": " & CType(AllControls(f).Find(Function(c) c.Name = "Label2"), Label).Text)
                   frm.Show()
                   Assert.Contains("trial", warning)
                   Assert.True(frm.Visible)
                   Assert.Equal(New String() {"File Keywords", "Properties", "Candela Data", "Finish"}, frm.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray)
                   Assert.True({frm.bSave, frm.bSaveAs, frm.CheckBox2, frm.CheckBox3}.All(Function(c) frm.TabPage5.ClientRectangle.Contains(c.Bounds)))
                   frm.Close()
               End Sub)
    End Sub

End Class
