''' <summary>
''' Drives the keyword grid of the main form: editing values, adding a keyword through the keyword
''' dialog, copying rows to the clipboard, and saving keywords as defaults that a later file picks
''' up. Each test confirms its results by saving and reading the file back or by reading the grid.
''' The defaults file sits in the application folder, so one test writes it and another deletes it
''' to cover the case with no defaults.
''' </summary>
Public Class KeywordTests

    Private Shared ReadOnly Defaults As String = Path.Combine(AppDir, "DefaultKeywords.txt")

    <Fact>
    Public Sub EditedValueAndAddedKeywordAreSavedInOrder()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typeb.ies"))
                   ' The grid has a header row, so grid row n holds Keywords(n - 1): row 2 becomes
                   ' Keywords(1), row 5 Keywords(4) and row 4 Keywords(3).
                   EditCell(frm.List_Keywords, 2, 1, "Other Lab")
                   ' The first dialog adds LAMP, and the second is cancelled and must add nothing,
                   ' which leaves six grid rows for five keywords.
                   Answer("OK", "lamp")
                   frm.bKeywords.PerformClick()
                   Answer("Cancel")
                   frm.bKeywords.PerformClick()
                   Assert.Equal(6, frm.List_Keywords.Rows)
                   EditCell(frm.List_Keywords, 5, 1, "LED module")
                   frm.Menu_CopyKW.PerformClick()
                   Assert.Contains("[LAMP] LED module", Clipboard.GetText)
                   ' This edit uses leave:=False, and the save must still write Zeta to
                   ' Keywords(3).
                   EditCell(frm.List_Keywords, 4, 1, "Zeta", leave:=False)
                   Dim d As DataClass = SaveAndRead(frm)
                   Assert.Equal({"[TEST]", "[TESTLAB]", "[ISSUEDATE]", "[MANUFAC]", "[LAMP]"}, d.Keywords.ConvertAll(Function(k) k.Name).ToArray)
                   Assert.Equal("Other Lab", d.Keywords(1).Value)
                   Assert.Equal("LED module", d.Keywords(4).Value)
                   Assert.Equal("Zeta", d.Keywords(3).Value)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DefaultsSavedFromOneFileAreAppliedToANewOne()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   frm.Menu_SaveKW.PerformClick()
                   frm.Close()
                   Assert.True(File.Exists(Defaults))
                   ' The new file has an empty first keyword value until the defaults are applied.
                   frm = StartMain()
                   Assert.Equal("", frm.List_Keywords(1, 1).Value)
                   frm.Menu_ApplyKW.PerformClick()
                   Assert.Equal(6, frm.List_Keywords.Rows)
                   Assert.Equal("T-1001", frm.List_Keywords(1, 1).Value)
                   Assert.Equal("[LUMCAT]", frm.List_Keywords(5, 0).Value)
                   ' The applied values reach cc.Data as well as the grid.
                   Assert.Equal("DL-6", frm.cc.Data.Keywords(4).Value)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ApplyWithNoDefaultsLeavesTheGridAsItWas()
        RunSta(Sub()
                   ' Both files are removed so that no defaults can be found; the message is
                   ' answered OK, and the grid keeps the five rows and the values of the open
                   ' file.
                   File.Delete(Path.Combine(AppDir, "FileBuilder.config"))
                   File.Delete(Defaults)
                   Dim frm As frmMain = StartMain(DataFile("typeb.ies"))
                   Dim message As String = ""
                   Answer("OK", inspect:=Sub(f) message = DialogText(f))
                   frm.Menu_ApplyKW.PerformClick()
                   Assert.Contains("No default keywords", message)
                   Assert.Equal(5, frm.List_Keywords.Rows)
                   Assert.Equal("B-7", frm.List_Keywords(1, 1).Value)
                   frm.Close()
               End Sub)
    End Sub

End Class
