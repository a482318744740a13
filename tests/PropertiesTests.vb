''' <summary>
''' Changes the properties of a loaded file through the main form and checks what is saved. The
''' tests cover conversion between Type C and Type B coordinates, lamp count, units and multiplier,
''' the signs of the luminous shape dimensions, and tilt angles set in the angle editor. Most tests
''' click MenuItem10 first, then use SaveAndRead to save the form and read the file again.
''' Conversion asks a Yes/No question, and the answer is set before the combo change that triggers
''' it.
''' </summary>
Public Class PropertiesTests

    <Fact>
    Public Sub TypeCConvertedToTypeBAndBackKeepsItsPeakAtNadir()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   frm.MenuItem10.PerformClick()
                   ' Answering No to the conversion must put the combo back on index 0 and leave
                   ' the data in Type C.
                   Answer("No")
                   frm.Combo_Coords.SelectedIndex = 1
                   Assert.Equal(0, frm.Combo_Coords.SelectedIndex)
                   Assert.Equal(Enums.CoordSystemTypes.TypeCV, frm.cc.Data.CoordSystem)

                   ' Answering Yes converts the data to Type B: the web gets 55 verticals, and the
                   ' peak of 1000 lands in the centre cell.
                   Answer("Yes")
                   frm.Combo_Coords.SelectedIndex = 1
                   Dim b As CandelaWeb = frm.cc.Data.B
                   Assert.Equal(Enums.CoordSystemTypes.TypeBH, frm.cc.Data.CoordSystem)
                   Assert.Equal(55, b.VerticalCount)
                   Assert.Equal(1000.0F, b.Candelas(b.VerticalCenterIndex, b.HorizontalCenterIndex), 1)
                   ' Grid2 has one heading row more than the 55 verticals, and its first vertical
                   ' heading is -90.
                   Assert.Equal(56, frm.Grid2.Rows)
                   Assert.Equal(-90.0F, CSng(frm.Grid2(1, 0).Value))

                   Answer("Yes")
                   ' Converting back gives 37 horizontals ending at 360 and puts the peak at
                   ' vertical index 0; after the round trip the value at 45 degrees only has to
                   ' fall between 570 and 630, and the value at 135 degrees must be 0.
                   frm.Combo_Coords.SelectedIndex = 0
                   Dim c As CandelaWeb = frm.cc.Data.C
                   Assert.Equal(37, c.HorizontalCount)
                   Assert.Equal(360.0F, c.Horizontals(36))
                   c.FindMax()
                   Assert.Equal(0, c.MaxCdVertIndex)
                   Assert.Equal(1000.0F, c.MaxCdValue, 1)
                   Assert.InRange(c.Candelas(c.GetVerticalIndex(45), 0), 570.0F, 630.0F)
                   Assert.Equal(0.0F, c.Candelas(c.GetVerticalIndex(135), 0))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub LampChangesScaleTheMultiplierAndANonNumberIsRefused()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                   frm.MenuItem10.PerformClick()
                   frm.CheckBox4.Checked = True
                   ' With CheckBox4 on, doubling the lamps from 2 to 4 doubles the multiplier from
                   ' 1.5 to 3.0; units index 1 is shown as meters and saved as UnitsType 2.
                   frm.TextLampNum.Text = "4"
                   frm.ComboBox1.SelectedIndex = 1
                   Assert.Equal("meters", frm.u2.Text)
                   Dim d As DataClass = SaveAndRead(frm)
                   Assert.Equal(4, d.LampCount)
                   Assert.Equal(3.0F, d.CdMultiplier)
                   Assert.Equal(2, d.UnitsType)

                   frm.MenuItem10.PerformClick()
                   ' A non-number in TextLampLU puts an error on that box and leaves lumens at
                   ' 1500 and the multiplier at 3.0, while the valid wattage of 60 is still saved.
                   frm.TextLampLU.Text = "abc"
                   frm.InputWattage.Text = "60"
                   d = SaveAndRead(frm)
                   Assert.NotEqual("", frm.ErrorProvider1.GetError(frm.TextLampLU))
                   Assert.Equal(1500.0F, d.LumensPerLamp)
                   Assert.Equal(3.0F, d.CdMultiplier)
                   Assert.Equal(60.0F, d.InputWatts)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EachLuminousShapeIsWrittenWithItsSignsAndReadBack()
        ' Each string gives the expected signs of width, length and height for one shape index;
        ' each character maps through the index in "-0+" minus 1, so - gives -1, 0 gives 0 and +
        ' gives 1.
        Dim signs() As String = {"000", "++0", "+++", "--0", "--+", "--+", "--0", "---", "---", "-+-", "+--", "-+-", "+--", "-0-", "-0-"}
        For s As Integer = 0 To signs.Length - 1
            ' A local copy gives each lambda its own shape index instead of the loop variable.
            Dim shape As Integer = s
            RunSta(Sub()
                       Dim frm As frmMain = StartMain(DataFile("typec_tilt.ies"))
                       frm.MenuItem10.PerformClick()
                       frm.lBoxText.SelectedIndex = shape
                       frm.lBox1.Text = "2"
                       frm.lBox2.Text = "3"
                       frm.lBox3.Text = "4"
                       Dim d As DataClass = SaveAndRead(frm)
                       frm.Close()
                       Dim dims() As Single = {d.Width, d.Length, d.Height}
                       For i As Integer = 0 To 2
                           Assert.Equal("-0+".IndexOf(signs(shape)(i)) - 1, Math.Sign(dims(i)))
                       Next
                       ' Reopening the saved file must select the same shape in lBoxText.
                       frm = StartMain(Path.Combine(Path.GetTempPath, "fb_test_saved.ies"))
                       Assert.Equal(shape, frm.lBoxText.SelectedIndex)
                       ' For shape 7, a non-number in lBox2 makes all three saved dimensions -3
                       ' and puts an error on lBox2.
                       If shape = 7 Then
                           frm.lBox2.Text = "xyz"
                           d = SaveAndRead(frm)
                           Assert.Equal({-3.0F, -3, -3}, {d.Width, d.Length, d.Height})
                           Assert.NotEqual("", frm.ErrorProvider1.GetError(frm.lBox2))
                       End If
                       frm.Close()
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub TiltAnglesSetThroughTheAngleEditorAreSaved()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain(DataFile("typeb.ies"))
                   frm.MenuItem10.PerformClick()
                   frm.CheckBox1.Checked = True
                   ' The angle editor opens from the tilt link, so its answer is set before the
                   ' link is clicked: orientation index 1, last angle 90 and four angles, applied
                   ' with Button1.
                   Answer("OK", inspect:=Sub(f)
                                             Dim a As frmAngles = CType(f, frmAngles)
                                             a.Combo_Orientate.SelectedIndex = 1
                                             a.AngleLast.Text = "90"
                                             a.AngleNum.Text = "4"
                                             a.Button1.PerformClick()
                                         End Sub)
                   Dim onLinkClicked As Reflection.MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' OnLinkClicked is protected, so reflection calls it with the first link to
                   ' open the editor.
                   onLinkClicked.Invoke(frm.Link_Tilt, {New LinkLabelLinkClickedEventArgs(frm.Link_Tilt.Links(0))})
                   Dim d As DataClass = SaveAndRead(frm)
                   Assert.True(d.TiltInclude)
                   ' Orientation index 1 is saved as TiltOrientate 2, and four angles ending at 90
                   ' give steps of 30 from 0, each with a factor of 1.
                   Assert.Equal(2, d.TiltOrientate)
                   Assert.Equal({0.0F, 30, 60, 90}, d.TiltAngles)
                   Assert.Equal({1.0F, 1, 1, 1}, d.TiltMultFactors)
                   frm.Close()
               End Sub)
    End Sub

End Class
