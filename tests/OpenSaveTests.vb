''' <summary>
''' Opens sample photometric files through the main form, saves them, and reads them back through
''' PhotomCtl to compare the keywords, tilt table, lamp data and candela values. A file that cannot
''' be parsed must leave the form on a new file after an error message. Settings written when the
''' form closes must be read at the next start, even when the old settings file held garbage.
''' </summary>
Public Class OpenSaveTests

    <Fact>
    Public Sub TypeCFileWithTiltSavedUnderANewNameReadsBackTheSameValues()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   frm.CheckBox2.Checked = False
                   frm.CheckBox3.Checked = False
                   Assert.Equal(DataFile("typec_tilt.ies"), frm.Text_SaveAs.Text)
                   Assert.Equal("T-1001", frm.List_Keywords(1, 1).Value)
                   Assert.True(frm.CheckBox1.Checked)
                   Assert.Equal("1500", frm.TextLampLU.Text)
                   Dim target As String = Path.Combine(Path.GetTempPath, "fb_saved.ies")
                   frm.MenuItem12.PerformClick()
                   frm.Text_SaveAs.Text = target
                   frm.bSave.PerformClick()
                   frm.Close()

                   ' Both files go through the same reader, so the original and the saved copy are
                   ' compared the same way.
                   Dim orig As New PhotomCtl, back As New PhotomCtl
                   Assert.True(orig.ReadFile(DataFile("typec_tilt.ies")))
                   Assert.True(back.ReadFile(target))
                   Dim d As DataClass = back.Data
                   Assert.Equal({"[TEST]", "[TESTLAB]", "[ISSUEDATE]", "[MANUFAC]", "[LUMCAT]"}, d.Keywords.ConvertAll(Function(k) k.Name).ToArray)
                   Assert.True(d.TiltInclude)
                   Assert.Equal({0.0F, 45, 90}, d.TiltAngles)
                   Assert.Equal({1.0F, 0.95F, 0.9F}, d.TiltMultFactors)
                   Assert.Equal(2, d.LampCount)
                   Assert.Equal(1.5F, d.CdMultiplier)
                   Assert.Equal(42.5F, d.InputWatts)
                   Assert.Equal(550.0F, d.C.Candelas(2, 2))
                   Assert.Equal(0.5F, d.Width)
                   Dim origText As String = Path.Combine(Path.GetTempPath, "fb_orig.ies")
                   ' Writing the original through PhotomCtl and comparing the whole texts shows
                   ' that the form's save matches a direct write of the same data.
                   orig.WriteFile(origText)
                   Assert.Equal(File.ReadAllText(origText), File.ReadAllText(target))
               End Sub)
    End Sub

    <Fact>
    Public Sub TypeBFileShowsItsAnglesAndCandelasInTheGrid()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typeb.ies"))
                   Assert.Equal("Type B", frm.Combo_Coords.Text)
                   ' Index 0 of either dimension of Grid2 holds the angle headings, and the
                   ' candela values fill the cells from index 1.
                   Assert.Equal(-30.0F, CSng(frm.Grid2(0, 1).Value))
                   Assert.Equal(30.0F, CSng(frm.Grid2(0, 3).Value))
                   Assert.Equal(-45.0F, CSng(frm.Grid2(1, 0).Value))
                   Assert.Equal(500.0F, CSng(frm.Grid2(2, 2).Value))
                   Assert.Equal(100.0F, CSng(frm.Grid2(3, 3).Value))
                   Assert.Contains("Type B", frm.CA_Note1.Text)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub UnreadableFileGivesANewFile()
        RunSta(Sub()
                   Dim bad As String = Path.Combine(Path.GetTempPath, "fb_bad.ies")
                   ' The last line ends in x, which is not a number, so the read fails.
                   File.WriteAllText(bad, "IESNA:LM-63-2002" & vbCrLf & "TILT=NONE" & vbCrLf & "1 1000 x")
                   Dim message As String = ""
                   ' The error message appears during start-up, so its answer is set up inside the
                   ' callback given to StartMain.
                   Dim frm As frmMain = StartMain(bad, Sub() Answer("OK", inspect:=Sub(f) message = DialogText(f)))
                   Assert.Contains("cannot be read", message)
                   Assert.Equal("", frm.Text_SaveAs.Text)
                   ' The new file has four keywords below the header row, and Grid2 has 11 rows
                   ' with 90 in the first cell of the last row.
                   Assert.Equal(4, frm.List_Keywords.Rows - 1)
                   Assert.Equal(11, frm.Grid2.Rows)
                   Assert.Equal(90.0F, CSng(frm.Grid2(10, 0).Value))
                   Assert.Equal("1000", frm.TextLampLU.Text)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsWrittenOnClosingAreReadAtTheNextStart()
        RunSta(Sub()
                   ' Garbage in the settings file must not stop the start, and closing the form
                   ' writes the size and the CheckBox3 state that are read back below.
                   File.WriteAllText(Path.Combine(AppDir, "FileBuilder.config"), "not settings")
                   Dim frm As frmMain = StartMain()
                   frm.Size = New Drawing.Size(640, 520)
                   frm.CheckBox3.Checked = False
                   frm.Close()
                   frm = StartMain()
                   Assert.Equal(New Drawing.Size(640, 520), frm.Size)
                   Assert.False(frm.CheckBox3.Checked)
                   frm.Close()
               End Sub)
    End Sub

End Class
