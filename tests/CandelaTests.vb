''' <summary>
''' UI tests that drive frmMain through its menus, buttons and Grid2, then check the candela web,
''' the grid cells and the file that SaveAndRead writes and reads back. Each test runs its body
''' through RunSta, opens a data file or none with StartMain, and clicks MenuItem11 before any grid
''' or dialog work. A dialog is answered by an Answer call placed before the click or edit that
''' brings it up, sometimes with an inspect action that fills the dialog's controls. Row 0 of the
''' grid holds horizontal angles and column 0 holds vertical ones, so grid cell (r, c) is Candelas(r
''' - 1, c - 1), and Grid2(2, 2) is Candelas(1, 1).
''' </summary>
Public Class CandelaTests

    Private Shared Sub Focus(ByVal frm As frmMain, ByVal row As Integer, ByVal col As Integer)
        Dim g As DataGridView = frm.Grid2
        ' This sets CurrentCell on the DataGridView base, which the Grid stub's FocusCell reports;
        ' the menu items and Button3 below act on that cell.
        g.CurrentCell = g.Rows(row).Cells(col)
    End Sub

    ''' <summary>Presses the right mouse button on cell (row, col) as a user does to open GridMenu.</summary>
    Private Shared Sub RightClick(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer)
        Dim r As Drawing.Rectangle = g.GetCellDisplayRectangle(col, row, False)
        ' OnMouseDown is protected, so it is reached by reflection, and Invoke still dispatches to
        ' Grid's override. For the right button that override only ends the edit, so the cell
        ' chosen by Focus stays current. The point lies 5 pixels inside the cell's displayed
        ' rectangle.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New MouseEventArgs(MouseButtons.Right, 1, r.X + 5, r.Y + 5, 0)})
    End Sub

    <Fact>
    Public Sub EditedCellReachesTheSavedFileAndANonNumberIsRefused()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   frm.MenuItem11.PerformClick()
                   EditCell(frm.Grid2, 2, 2, "777")
                   Dim message As String = ""
                   ' This is set up before the edit that brings up the refusal message, and it
                   ' keeps that message's text for the check below.
                   Answer("OK", inspect:=Sub(f) message = DialogText(f))
                   EditCell(frm.Grid2, 3, 3, "abc")
                   Assert.Contains("number", message)
                   ' The refused "abc" leaves the earlier 550, which is Candelas(2, 2) in the file
                   ' written below.
                   Assert.Equal(550.0F, CSng(frm.Grid2(3, 3).Value))
                   Dim d As DataClass = SaveAndRead(frm)
                   Assert.Equal(777.0F, d.C.Candelas(1, 1))
                   Assert.Equal(550.0F, d.C.Candelas(2, 2))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub GridMenuInsertsClearsAndRemovesRowsAndColumns()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   Dim w As CandelaWeb = frm.cc.Data.C
                   frm.MenuItem11.PerformClick()
                   ' The answer "30" is for Menu5, which inserts a horizontal angle in order, so
                   ' {0, 90, 180} becomes {0, 30, 90, 180}.
                   Answer("OK", "30")
                   frm.Menu5.PerformClick()
                   Assert.Equal({0.0F, 30, 90, 180}, w.Horizontals)
                   ' Column 2 is the new 30 plane and reads 0, while column 3, the old 90 plane,
                   ' keeps its 1000.
                   Assert.Equal(0.0F, CSng(frm.Grid2(1, 2).Value))
                   Assert.Equal(1000.0F, CSng(frm.Grid2(1, 3).Value))
                   Answer("OK", "10")
                   frm.Menu4.PerformClick()
                   Assert.Equal({0.0F, 10, 22.5, 45, 67.5, 90}, w.Verticals)
                   ' Inserting 10 into {0, 22.5, 45, 67.5, 90} gives six verticals, which with the
                   ' header row makes 7 grid rows.
                   Assert.Equal(7, frm.Grid2.Rows)
                   Focus(frm, 3, 1)
                   frm.Menu2.PerformClick()
                   ' Row 3 is vertical 22.5, and Menu2 sets that row to 0 in all four planes.
                   Assert.Equal({0.0F, 0, 0, 0}, {w.Candelas(2, 0), w.Candelas(2, 1), w.Candelas(2, 2), w.Candelas(2, 3)})
                   Focus(frm, 3, 1)
                   ' Focus must come first, because the right click doesn't move the current cell;
                   ' Menu0 then removes vertical 22.5, and Menu1 at column 2 removes the 30 plane.
                   RightClick(frm.Grid2, 3, 1)
                   frm.Menu0.PerformClick()
                   Focus(frm, 1, 2)
                   frm.Menu1.PerformClick()
                   Dim d As DataClass = SaveAndRead(frm)
                   Assert.Equal({0.0F, 10, 45, 67.5, 90}, d.C.Verticals)
                   Assert.Equal({0.0F, 90, 180}, d.C.Horizontals)
                   ' Plane 90 over {0, 10, 45, 67.5, 90}: the 0 at index 1 is the inserted 10 row,
                   ' which was never filled.
                   Assert.Equal({1000.0F, 0, 580, 240, 0}, Enumerable.Range(0, 5).Select(Function(v) d.C.Candelas(v, 1)).ToArray)
                   Assert.Equal(600.0F, d.C.Candelas(2, 0))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AnglesByNumberByIncrementAndRecommendedSetReachTheGrid()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   Dim w As CandelaWeb = frm.cc.Data.C
                   frm.MenuItem11.PerformClick()
                   Focus(frm, 0, 1)
                   ' Row 0 holds horizontals, so Button3 sets them. With RadioButton2, five angles
                   ' up to 360 come out as {0, 90, 180, 270, 360}.
                   Answer("OK", inspect:=Sub(f)
                                             Dim a As frmAngles = CType(f, frmAngles)
                                             a.RadioButton2.Checked = True
                                             a.AngleLast.Text = "360"
                                             a.AngleNum.Text = "5"
                                             a.Button1.PerformClick()
                                         End Sub)
                   frm.Button3.PerformClick()
                   Assert.Equal({0.0F, 90, 180, 270, 360}, w.Horizontals.Take(w.HorizontalCount).ToArray)
                   Assert.Equal(360.0F, CSng(frm.Grid2(0, 5).Value))
                   Assert.Equal(550.0F, CSng(frm.Grid2(3, 3).Value))
                   ' Column 3 is still the 180 plane with its 550, while the new 270 plane in
                   ' column 4 reads 0.
                   Assert.Equal(0.0F, CSng(frm.Grid2(3, 4).Value))

                   Dim shownCount As String = ""
                   Focus(frm, 1, 0)
                   ' Column 0 holds verticals. Steps of 7 up to 180 give 0, 7, ..., 175, which is
                   ' 26 angles, since 182 would pass 180; the dialog shows that count once Button1
                   ' is clicked.
                   Answer("OK", inspect:=Sub(f)
                                             Dim a As frmAngles = CType(f, frmAngles)
                                             a.RadioButton1.Checked = True
                                             a.AngleLast.Text = "180"
                                             a.AngleInc.Text = "7"
                                             a.Button1.PerformClick()
                                             shownCount = a.AngleNum.Text
                                         End Sub)
                   frm.Button3.PerformClick()
                   Assert.Equal(26, w.VerticalCount)
                   Assert.Equal("26", shownCount)
                   Assert.Equal(175.0F, w.Verticals(25))
                   Assert.Equal(27, frm.Grid2.Rows)

                   Focus(frm, 1, 0)
                   Answer("OK", inspect:=Sub(f)
                                             Dim a As frmAngles = CType(f, frmAngles)
                                             a.RadioButton3.Checked = True
                                             a.AngleLast.Text = "90"
                                             a.Button1.PerformClick()
                                         End Sub)
                   frm.Button3.PerformClick()
                   Dim verts() As Single = w.Verticals.Take(w.VerticalCount).ToArray
                   ' Only the count, distinctness and last angle of the recommended set are
                   ' checked.
                   Assert.Equal(23, verts.Length)
                   Assert.Equal(verts.Distinct.Count, verts.Length)
                   Assert.Equal(90.0F, verts(22))

                   Focus(frm, 0, 1)
                   Answer("OK", inspect:=Sub(f)
                                             Dim a As frmAngles = CType(f, frmAngles)
                                             a.RadioButton3.Checked = True
                                             a.AngleLast.Text = "360"
                                             a.Button1.PerformClick()
                                         End Sub)
                   frm.Button3.PerformClick()
                   Assert.Equal(37, w.HorizontalCount)
                   Assert.Equal(360.0F, w.Horizontals(36))
                   ' 37 horizontals plus the header column make 38 columns.
                   Assert.Equal(38, frm.Grid2.Cols)
                   frm.Close()
               End Sub)
    End Sub

    ''' <summary>Applies one frmCdOptions option to a web of the test's own through Advanced.</summary>
    Private Shared Sub Advanced(ByVal frm As frmMain, ByVal verts() As Single, ByVal hors() As Single, ByVal cd(,) As Single, ByVal options As Action(Of frmCdOptions))
        Dim w As CandelaWeb = frm.cc.Data.Web
        w.SetAngles(verts, hors)
        ' Candelas takes the caller's array itself rather than a copy, replacing the one SetAngles
        ' sized, so cd must be verts by hors. Callers pass cd.Clone when one matrix feeds several
        ' calls.
        w.Candelas = cd
        Answer("OK", inspect:=Sub(f) options(CType(f, frmCdOptions)))
        frm.Button4.PerformClick()
    End Sub

    <Fact>
    Public Sub TypeCWebAlterationsFollowTheirWorkedExamples()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain()
                   frm.MenuItem11.PerformClick()
                   ' Rotating by 180 about nadir on {0, 45, 90} adds 135 and 180, so the 300 at 0
                   ' reappears at 180, which is index 4 and grid row 5.
                   Advanced(frm, {0, 45, 90}, {0}, {{300}, {200}, {100}}, Sub(f) f.C_RotNadir_180.Checked = True)
                   Dim w As CandelaWeb = frm.cc.Data.C
                   Assert.Equal({0.0F, 45, 90, 135, 180}, w.Verticals)
                   Assert.Equal(300.0F, w.Candelas(4, 0))
                   Assert.Equal(300.0F, CSng(frm.Grid2(5, 1).Value))

                   ' {90, 135, 180} maps to {0, 45, 90} with the values reversed, so 180 becomes 0
                   ' and takes its 10.
                   Advanced(frm, {90, 135, 180}, {0}, {{100}, {50}, {10}}, Sub(f) f.C_RotNadir_180.Checked = True)
                   w = frm.cc.Data.C
                   Assert.Equal({0.0F, 45, 90}, w.Verticals)
                   Assert.Equal({10.0F, 50, 100}, Enumerable.Range(0, 3).Select(Function(v) w.Candelas(v, 0)).ToArray)

                   ' StartWithZero adds 0 and 45 below the first angle 90, each with 0 candela.
                   Advanced(frm, {90, 135, 180}, {0}, {{100}, {50}, {10}}, Sub(f) f.C_StartWithZero.Checked = True)
                   ' From here on the options are checked on this same w, so they must change the
                   ' web in place.
                   w = frm.cc.Data.C
                   Assert.Equal({0.0F, 45, 90, 135, 180}, w.Verticals)
                   Assert.Equal({0.0F, 0, 100, 50, 10}, Enumerable.Range(0, 5).Select(Function(v) w.Candelas(v, 0)).ToArray)

                   ' The three planes become one that holds their mean: (100 + 200 + 300) / 3 =
                   ' 200.
                   Advanced(frm, {0}, {0, 90, 180}, {{100, 200, 300}}, Sub(f) f.C_SingleHorAngle.Checked = True)
                   Assert.Equal(1, w.HorizontalCount)
                   Assert.Equal(200.0F, w.Candelas(0, 0))

                   ' Left-right averaging folds 270 onto 90 and keeps {0, 90, 180}, giving (20 +
                   ' 40) / 2 = 30 at vertical 0 and (2 + 4) / 2 = 3 at vertical 90.
                   Advanced(frm, {0, 90}, {0, 90, 180, 270, 360}, {{10, 20, 30, 40, 50}, {1, 2, 3, 4, 5}}, Sub(f) f.C_AveLeftRight.Checked = True)
                   Assert.Equal({0.0F, 90, 180}, w.Horizontals.Take(w.HorizontalCount).ToArray)
                   Assert.Equal(30.0F, w.Candelas(0, 1))
                   Assert.Equal(3.0F, w.Candelas(1, 1))

                   Advanced(frm, {0, 90}, {0, 90}, {{100, 200}, {10, 20}}, Sub(f)
                                                                               f.C_MultBy.Checked = True
                                                                               f.Text_MultC.Text = "1.5"
                                                                           End Sub)
                   ' 200 × 1.5 = 300, shown at Candelas(0, 1) and grid cell (1, 2).
                   Assert.Equal(300.0F, w.Candelas(0, 1))
                   Assert.Equal(300.0F, CSng(frm.Grid2(1, 2).Value))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TypeBWebAlterationsAverageAndMultiply()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typeb.ies"))
                   frm.MenuItem11.PerformClick()
                   Dim cd(,) As Single = {{100, 5, 300}, {10, 20, 30}, {700, 800, 900}}
                   Advanced(frm, {-45, 0, 45}, {-30, 0, 30}, CType(cd.Clone, Single(,)), Sub(f) f.B_Ave_RightLeft.Checked = True)
                   Dim w As CandelaWeb = frm.cc.Data.B
                   ' Horizontals -30 and 30 are paired: (100 + 300) / 2 = 200, while the 5 at
                   ' horizontal 0 stays.
                   Assert.Equal({200.0F, 5, 200}, {w.Candelas(0, 0), w.Candelas(0, 1), w.Candelas(0, 2)})
                   Advanced(frm, {-45, 0, 45}, {-30, 0, 30}, CType(cd.Clone, Single(,)), Sub(f) f.B_Ave_TopBottom.Checked = True)
                   ' Verticals -45 and 45 are paired: (100 + 700) / 2 = 400 at horizontal -30,
                   ' which grid cell (3, 1) shows as Candelas(2, 0).
                   Assert.Equal({400.0F, 10, 400}, {w.Candelas(0, 0), w.Candelas(1, 0), w.Candelas(2, 0)})
                   Assert.Equal(400.0F, CSng(frm.Grid2(3, 1).Value))
                   Advanced(frm, {-45, 0, 45}, {-30, 0, 30}, CType(cd.Clone, Single(,)), Sub(f)
                                                                                              f.B_MultBy.Checked = True
                                                                                              f.Text_MultB.Text = "2"
                                                                                          End Sub)
                   Assert.Equal(1800.0F, w.Candelas(2, 2))
                   Dim message As String = ""
                   Advanced(frm, {-45, 0, 45}, {-30, 0, 30}, CType(cd.Clone, Single(,)), Sub(f)
                                                                                              f.B_MultBy.Checked = True
                                                                                              f.Text_MultB.Text = ""
                                                                                              ' This is set up while frmCdOptions is open, for the
                                                                                              ' message shown after its OK; the empty multiplier
                                                                                              ' leaves 900 unchanged.
                                                                                              Answer("OK", inspect:=Sub(m) message = DialogText(m))
                                                                                          End Sub)
                   Assert.Contains("numeric multiplier", message)
                   Assert.Equal(900.0F, w.Candelas(2, 2))
                   Advanced(frm, {-45, 0, 30}, {-30, 0, 45}, CType(cd.Clone, Single(,)), Sub(f) f.B_Rotate90.Checked = True)
                   Assert.Equal({0.0F, 20, 0}, {w.Candelas(0, 1), w.Candelas(1, 1), w.Candelas(1, 2)})
                   Assert.Equal(10.0, w.Candelas(1, 0), 3)

                   Dim byH(,) As Single = {{10, 40, 90, 50, 20}, {60, 200, 400, 260, 70}, {100, 500, 1000, 600, 150}, {80, 300, 700, 320, 90}, {30, 120, 260, 140, 35}}
                   Dim rot(4, 4) As Single
                   For v As Integer = 0 To 4
                       For h As Integer = 0 To 4
                           ' rot is byH transposed, so each inner list of byH becomes one
                           ' horizontal plane.
                           rot(v, h) = byH(h, v)
                       Next
                   Next
                   Advanced(frm, {-90, -45, 0, 45, 90}, {-90, -45, 0, 45, 90}, rot, Sub(f) f.B_Rotate90.Checked = True)
                   Dim d As DataClass = SaveAndRead(frm)
                   ' The values run plane by plane, as the file stores them, and show new(v, h) =
                   ' rot(h, 4 - v). For example, new(0, 0) = rot(0, 4) = 30 and new(2, 4) = rot(4,
                   ' 2) = 150.
                   Assert.Equal({30.0F, 80, 100, 60, 10, 120, 300, 500, 200, 40, 90, 400, 1000, 700, 260, 50, 260, 600, 320, 140, 20, 70, 150, 90, 35},
                                (From h In Enumerable.Range(0, 5) From v In Enumerable.Range(0, 5) Select d.B.Candelas(v, h)).ToArray)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EscapeKeepsTheOldValueAndTheKeyboardInTheGrid()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   frm.MenuItem11.PerformClick()
                   frm.Grid2.Focus()
                   ' leave:=False keeps the edit open, so Escape cancels it instead of acting on a
                   ' committed value.
                   EditCell(frm.Grid2, 3, 1, "9", leave:=False)
                   Press(frm, Keys.Escape)
                   ' Down reaches row 4 only if the keyboard is still in the grid after Escape,
                   ' which the Grid stub's ProcessDialogKey restores.
                   Press(frm, Keys.Down)
                   Assert.Equal(600.0F, CSng(frm.Grid2(3, 1).Value))
                   Assert.Equal(4, frm.Grid2.FocusCell.Row)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoRestoresTheCandelasThenEverything()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   frm.MenuItem11.PerformClick()
                   EditCell(frm.Grid2, 1, 1, "5")
                   frm.cc.Data.Keywords(0).Value = "changed"
                   ' Button2 restores only the candelas, so Candelas(0, 0) is 1000 again while the
                   ' changed keyword stays.
                   frm.Button2.PerformClick()
                   Assert.Equal(1000.0F, frm.cc.Data.C.Candelas(0, 0))
                   Assert.Equal(1000.0F, CSng(frm.Grid2(1, 1).Value))
                   Assert.Equal("changed", frm.cc.Data.Keywords(0).Value)
                   ' Menu_ResetCd restores all the data, keyword 0 included, and List_Keywords
                   ' shows that keyword in row 1, column 1.
                   frm.Menu_ResetCd.PerformClick()
                   Assert.Equal("T-1001", frm.cc.Data.Keywords(0).Value)
                   Assert.Equal("T-1001", frm.List_Keywords(1, 1).Value)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PreviewShowsThePlotOfTheWeb()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   Dim blue As Integer = 0
                   frm.MenuItem11.PerformClick()
                   Answer("OK", inspect:=Sub(f)
                                             Dim bmp As Drawing.Bitmap = CType(CType(f, frmPreview).PicBox1.Image, Drawing.Bitmap)
                                             For x As Integer = 0 To bmp.Width - 1 Step 2
                                                 For y As Integer = 0 To bmp.Height - 1 Step 2
                                                     ' Every second pixel is sampled. Of DrawPlot's
                                                     ' colors only Blue and its antialiased blends with
                                                     ' white have blue more than 60 above red; white,
                                                     ' LightGray (211, 211, 211), Red, Green, DarkOrange
                                                     ' and Purple (128, 0, 128) don't.
                                                     If CInt(bmp.GetPixel(x, y).B) > bmp.GetPixel(x, y).R + 60 Then blue += 1
                                                 Next
                                             Next
                                         End Sub)
                   frm.Button1.PerformClick()
                   Assert.True(blue > 20)
                   frm.Close()
               End Sub)
    End Sub

End Class
