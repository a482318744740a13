''' <summary>
''' Edits a photometric candela table held in a DataClass by working on a private copy and writing
''' it back. The constructor copies the horizontal angles, vertical angles and candela grid from
''' cc.C or cc.B into the working fields, choosing by the coordinate system. Each public transform
''' changes that copy and then calls SaveTempArray, which writes it into the same table and
''' recomputes the peak candela. C_ methods also read cc.C directly and B_ methods read cc.B, so
''' they only line up with the working copy when the instance was built for that table.
''' </summary>
Public Class clsWebTransform

    ''' <summary>
    ''' The table set being edited; SaveTempArray writes the working copy back into it.
    ''' </summary>
    Public cc As PhotomControl1.DataClass

    ''' <summary>
    ''' Loop counters shared by every method, SaveTempArray included, so a method must finish its
    ''' own loops before calling it.
    ''' </summary>
    Dim h, v As Integer
    ''' <summary>
    ''' Working candela grid indexed (vertical, horizontal); the constructor resizes it to the real
    ''' table.
    ''' </summary>
    Dim tData(,) As Single = New Single(1, 1) {}
    ''' <summary>
    ''' Working horizontal angles; only the first tHorNum are used, and SaveTempArray copies only
    ''' that many.
    ''' </summary>
    Dim thorA() As Single = New Single(1) {}
    Dim tHorNum As Short
    ''' <summary>
    ''' Working vertical angles; only the first tVertNum are used.
    ''' </summary>
    Dim tVertA() As Single = New Single(1) {}
    Dim tVertNum As Short

    ''' <summary>
    ''' Selects whether the constructor and SaveTempArray use cc.C or cc.B.
    ''' </summary>
    Dim MyCoords As PhotomControl1.Enums.CoordSystemTypes

    ''' <summary>
    ''' Mirrors the vertical angles about 90 degrees and reverses the row order of the grid. Returns
    ''' False after a message if any step throws; otherwise it saves and returns True.
    ''' </summary>
    Public Function C_RotateNadir180Deg() As Boolean
        Try
            ' With no 180 row the table is first widened from n to 2n - 1 rows. Example: verticals
            ' 0, 45, 90 become 0, 45, 90, 135, 180.
            If FindAngleIndexC_V(180) = -1 Then
                tHorNum = cc.C.HorizontalCount
                tVertNum = (cc.C.VerticalCount * 2) - 1
                ReDim thorA(tHorNum - 1)
                For h = 0 To tHorNum - 1
                    thorA(h) = cc.C.Horizontals(h)
                Next
                ReDim tVertA(tVertNum - 1)
                ' (tVertNum + 1) / 2 is n, exact because tVertNum + 1 is even; the first n angles
                ' are copied unchanged.
                For v = 0 To ((tVertNum + 1) / 2) - 1
                    tVertA(v) = cc.C.Verticals(v)
                Next
                ' vcnt starts at n - 2 so the 90-degree row is not repeated; each added angle is
                ' 180 minus an original one, walking back to the first.
                Dim vcnt As Integer = ((tVertNum + 1) / 2) - 2
                For v = ((tVertNum + 1) / 2) To tVertNum - 1
                    tVertA(v) = 90 + (90 - cc.C.Verticals(vcnt))
                    vcnt -= 1
                Next
                ReDim tData(tVertNum - 1, tHorNum - 1)
                For h = 0 To tHorNum - 1
                    For v = 0 To tVertNum - 1
                        ' Rows past the end of the source table throw and are filled with 0.
                        Try
                            tData(v, h) = cc.C.Candelas(v, h)
                        Catch
                            tData(v, h) = 0
                        End Try
                    Next
                Next
            Else
                ' The table already holds 180, so each angle becomes 180 minus its mirror, which
                ' keeps the list rising. Example: 0, 30, 180 becomes 0, 150, 180.
                For v = 0 To tVertNum - 1
                    tVertA(v) = 180 - cc.C.Verticals(tVertNum - v - 1)
                Next
            End If
            ' This reads from cc.C, not tData, so the source is the last saved table; row v takes
            ' row tVertNum - 1 - v, the row of angle 180 - tVertA(v). In the expanded case the
            ' missing source rows read as 0, so the original data lands reversed from row n - 1 on.
            For h = 0 To tHorNum - 1
                For v = 0 To tVertNum - 1
                    Try
                        tData(v, h) = cc.C.Candelas(tVertNum - v - 1, h)
                    Catch
                        tData(v, h) = 0
                    End Try
                Next
            Next

        Catch
            MessageBox.Show("Values cannot be converted at this time. Nadir cannot be inverted.(" & Err.Description & ")", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

        SaveTempArray()
        Return True

    End Function


    ''' <summary>
    ''' Folds a 0-360 horizontal set onto 0-180 by averaging each column with its mirror, then trims
    ''' the columns past 180. It reads both the working copy and the horizontal list in cc.C.
    ''' </summary>
    Public Function C_AveLeftRightFrom360() As Boolean
        Dim val1, val2, vAve As Single
        ' Columns 1 to hor180 - 1 are averaged, and 0 and 180 are kept.
        Dim hor180 As Integer = cc.C.GetHorizontalIndex(180)

        Try
            For h = 1 To hor180 - 1
                ' Column h pairs with the column at 360 minus its angle; with horizontals 0, 90,
                ' 180, 270, 360, the 90 column pairs with 270.
                Dim h2 As Integer = cc.C.GetHorizontalIndex(360 - thorA(h))
                Diagnostics.Debug.WriteLine(thorA(h) & "____" & 360 - thorA(h))
                ' If h2 does not index a column, the first read throws and the inner catch logs
                ' it, so column h keeps its values.
                Try

                    For v = 0 To tVertNum - 1
                        val1 = tData(v, h)
                        val2 = tData(v, h2)
                        ' Example: 120 and 80 cd give 100 cd in column h; only column h is
                        ' written, and the mirror column is dropped by the trim below.
                        vAve = (val1 + val2) / 2
                        tData(v, h) = vAve
                    Next
                Catch ex As Exception
                    Diagnostics.Debug.WriteLine(ex.Message)
                End Try

            Next

            ' Keeping hor180 + 1 columns leaves 0 through 180; SaveTempArray then copies only the
            ' first tHorNum angles and columns.
            tHorNum = hor180 + 1
            Diagnostics.Debug.WriteLine(thorA(tHorNum))
            ReDim thorA(tHorNum)
            For h = 0 To tHorNum
                thorA(h) = cc.C.Horizontals(h)
            Next
            Diagnostics.Debug.WriteLine("C_AveLeftRightFrom360 complete")
        Catch ex As Exception
            MessageBox.Show("Plans cannot be averaged.(" & Err.Description & ")", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False

        End Try

        SaveTempArray()
        Return True

    End Function

    ''' <summary>
    ''' When the verticals do not start at 0, builds a 0-180 set by mirroring them about 90 and
    ''' placing the measured rows in the upper half. Example: 90, 135, 180 becomes 0, 45, 90, 135,
    ''' 180. If the first angle is already 0, nothing changes and the default False is returned.
    ''' </summary>
    Public Function C_StartVertsWithZero() As Boolean
        If cc.C.Verticals(0) <> 0 Then

            tHorNum = cc.C.HorizontalCount
            tVertNum = (cc.C.VerticalCount * 2) - 1

            Try

                ReDim thorA(tHorNum - 1)
                For h = 0 To tHorNum - 1
                    thorA(h) = cc.C.Horizontals(h)
                Next

                ReDim tVertA(tVertNum - 1)
                Dim vcnt As Integer = 0
                ' The n original angles fill indexes n - 1 through 2n - 2.
                For v = ((tVertNum + 1) / 2) - 1 To tVertNum - 1
                    tVertA(v) = cc.C.Verticals(vcnt)
                    vcnt += 1
                Next

                Dim vcnt2 As Integer = (((tVertNum + 1) / 2) - 1)
                ' Each step stores 180 minus an original angle, taken from the last back to the
                ' first. The loop runs to index n, where vcnt2 is -1, so the read throws and the
                ' empty catch leaves that upper-half angle as it was.
                For v = 0 To ((tVertNum + 1) / 2)
                    Try
                        tVertA(v) = 180 - cc.C.Verticals(vcnt2)
                    Catch ex As Exception

                    End Try

                    vcnt2 -= 1
                Next

                ' Source rows are copied into the upper half, and a read that throws stores -1.
                ' The mirrored lower rows keep the 0 that ReDim gives them.
                ReDim tData(tVertNum - 1, tHorNum - 1)
                For h = 0 To tHorNum - 1
                    vcnt = 0

                    For v = ((tVertNum + 1) / 2) - 1 To tVertNum - 1
                        Try
                            tData(v, h) = cc.C.Candelas(vcnt, h)
                        Catch
                            tData(v, h) = -1
                        End Try

                        vcnt += 1
                    Next
                Next

            Catch ex As Exception
                MessageBox.Show("Values cannot be converted at this time. Zero deg cannot be added.(" & Err.Description & ")", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End Try

            SaveTempArray()

            Return True
        Else
            'the first vert already has a zero at the beginning
        End If
    End Function

    ''' <summary>
    ''' Collapses the grid to one plane: each row's mean over all tHorNum columns goes into column
    ''' 0, and the angle list becomes the single angle 0. Example: a row of 10, 20, 30 becomes 20.
    ''' SaveTempArray then keeps only column 0.
    ''' </summary>
    Public Function C_SingleHorAngle() As Boolean
        Dim hAve As Single
        Try

            For v = 0 To tVertNum - 1
                For h = 0 To tHorNum - 1
                    hAve += tData(v, h)
                Next
                tData(v, 0) = hAve / tHorNum
                hAve = 0
            Next
            tHorNum = 1
            thorA(0) = 0

        Catch
            MessageBox.Show("Values cannot be averaged at this time.(" & Err.Description & ")", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
        SaveTempArray()
        Return True
    End Function

    ''' <summary>
    ''' Replaces the rows at vertical 180 and vertical 0 with their mean across all planes. The row
    ''' indexes come from cc.C, so the working grid must match the saved C table; an index of -1
    ''' skips that row.
    ''' </summary>
    Public Function C_Average0and180verticals() As Boolean
        Dim cnt As Integer
        Dim vertNum As Integer
        Dim vAve As Single
        Try
            vertNum = cc.C.GetVerticalIndex(180)
            If vertNum <> -1 Then
                vAve = 0
                For cnt = 0 To tHorNum - 1
                    vAve += tData(vertNum, cnt)
                Next
                ' The mean is formatted to three decimals and converted back to Single, which
                ' rounds it. Example: 10, 10, 11 gives 10.333.
                vAve = (vAve / tHorNum).ToString("0.000")
                For cnt = 0 To tHorNum - 1
                    tData(vertNum, cnt) = vAve
                Next
            End If

            vertNum = cc.C.GetVerticalIndex(0)
            If vertNum <> -1 Then
                vAve = 0
                For cnt = 0 To tHorNum - 1
                    vAve += tData(vertNum, cnt)
                Next
                vAve = (vAve / tHorNum).ToString("0.000")
                For cnt = 0 To tHorNum - 1
                    tData(vertNum, cnt) = vAve
                Next
            End If

        Catch
            MessageBox.Show("Values cannot be averaged at this time.(" & Err.Description & ")", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

        SaveTempArray()
        Return True
    End Function
    ''' <summary>
    ''' Turns the B web by 90 degrees. Each cell is interpolated from the saved B table, with its
    ''' horizontal angle passed as GetCAFromB's vertical and its vertical angle passed as the
    ''' horizontal. All reads come from cc.B, so cells already written do not feed later ones.
    ''' </summary>
    Public Function B_HorizontalRotateWeb90() As Boolean
        Dim vv, hh As Single
        For v = 0 To cc.B.VerticalCount - 1
            For h = 0 To cc.B.HorizontalCount - 1
                vv = cc.B.Verticals(v)
                hh = cc.B.Horizontals(h)

                ' The first two branches pass hh and vv unchanged. When hh is negative, the
                ' horizontal looked up is -vv. Example: vv 30, hh -20 reads vertical -20,
                ' horizontal -30; vv -30, hh -20 reads vertical -20, horizontal 30.
                If (vv >= 90 Or vv >= 0) And (hh >= 90 Or hh >= 0) Then
                    Dim h1 As Single = hh
                    Dim v1 As Single = vv
                    tData(v, h) = GetCAFromB(h1, v1, cc)
                ElseIf vv < 0 And (hh >= 90 Or hh >= 0) Then
                    Dim h1 As Single = GetPositive(hh)
                    Dim v1 As Single = vv
                    tData(v, h) = GetCAFromB(h1, v1, cc)
                ElseIf vv < 0 And hh < 0 Then
                    Dim h1 As Single = hh
                    Dim v1 As Single = GetPositive(vv)
                    tData(v, h) = GetCAFromB(h1, v1, cc)
                Else
                    Dim h1 As Single = hh
                    Dim v1 As Single = -vv
                    tData(v, h) = GetCAFromB(h1, v1, cc)
                End If
            Next
        Next
        SaveTempArray()
        Return True
    End Function

    ''' <summary>
    ''' Makes the grid symmetric left to right: column h and column tHorNum - h - 1 both receive
    ''' their mean, read from cc.B. Example: with five columns and center index 2, columns 0 and 4
    ''' and columns 1 and 3 are averaged, and column 2 is kept.
    ''' </summary>
    Public Function B_Ave_RightLeft() As Boolean
        Dim cd1, cd2, ave As Single

        For h = 0 To cc.B.HorizontalCenterIndex - 1
            For v = 0 To tVertNum - 1
                cd1 = cc.B.Candelas(v, h)
                cd2 = cc.B.Candelas(v, tHorNum - h - 1)
                ave = (cd1 + cd2) / 2
                tData(v, h) = ave
                tData(v, tHorNum - h - 1) = ave
            Next
        Next
        SaveTempArray()
        Return True
    End Function

    ''' <summary>
    ''' Same as B_Ave_RightLeft but for rows, pairing row v with row tVertNum - v - 1 above the
    ''' vertical center index.
    ''' </summary>
    Public Function B_Ave_TopBottom() As Boolean
        Dim cd1, cd2, ave As Single

        For h = 0 To tHorNum - 1
            For v = 0 To cc.B.VerticalCenterIndex - 1
                cd1 = cc.B.Candelas(v, h)
                cd2 = cc.B.Candelas(tVertNum - v - 1, h)
                ave = (cd1 + cd2) / 2
                tData(v, h) = ave
                tData(tVertNum - v - 1, h) = ave
            Next
        Next
        SaveTempArray()
        Return True
    End Function

    ''' <summary>
    ''' Scales every working cell by the multiplier. Non-numeric text shows a message and returns
    ''' False without changes. Example: "1.5" turns 200 cd into 300 cd.
    ''' </summary>
    Public Function ApplyCDMultiplier(ByVal MultValue As String) As Boolean

        If (Not IsNumeric(MultValue)) Then
            MessageBox.Show("A numeric multiplier must be entered before this feature can continue.", "Candela Multiplier", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim mult As Single = CSng(MultValue)
        For h = 0 To tHorNum - 1
            For v = 0 To tVertNum - 1
                tData(v, h) = tData(v, h) * mult
            Next
        Next
        SaveTempArray()
        Return True
    End Function

    ''' <summary>
    ''' Scans the saved C verticals for an exact match and returns the first matching index, or -1.
    ''' </summary>
    Private Function FindAngleIndexC_V(ByVal MyAngle As Single) As Integer
        Dim cnt As Integer
        Dim vertNum As Integer = -1
        For cnt = 0 To cc.C.VerticalCount - 1
            If cc.C.Verticals(cnt) = MyAngle Then
                vertNum = cnt
                Exit For
            End If
        Next
        Return vertNum
    End Function

    ''' <summary>
    ''' Returns the absolute value: for a negative x, x - 2x is -x, so -30 gives 30.
    ''' </summary>
    Public Function GetPositive(ByRef jValue As Single) As Single
        If jValue < 0 Then
            Return jValue - jValue * 2
        Else
            Return jValue
        End If
    End Function
    ''' <summary>
    ''' Gives -|v| by putting a minus sign before the text of a positive value and parsing it as
    ''' Double; zero and negatives come back unchanged. Example: 12.5 gives -12.5.
    ''' </summary>
    Public Shared Function MakeNeg(ByRef v As Single) As Single
        Dim vv As String
        If v > 0 Then
            vv = "-" & CStr(v)
        Else
            vv = CStr(v)
        End If
        Return CDbl(vv)
    End Function
    ''' <summary>
    ''' Interpolates a candela value from the saved B table at vertical v and horizontal h. It finds
    ''' the bracketing rows and columns by scanning both angle lists, which it assumes rise. The
    ''' result is 0 when either angle lies outside the table.
    ''' </summary>
    Private Function GetCAFromB(ByRef v As Single, ByRef h As Single, ByVal dc As PhotomControl1.DataClass) As Single
        Dim arVal, ahVal, brVal, resH1, resH2 As Single

        Dim row1, row2 As Short
        Dim col1, col2 As Short
        Dim ResV As Single = -1
        Dim resR As Single

        For row1 = 0 To dc.B.VerticalCount - 1
            ' row2 is clamped to the last row, so an angle can only match the last row exactly.
            row2 = Math.Min(row1 + 1, dc.B.VerticalCount - 1)
            If dc.B.Verticals(row1) = v Then
                ResV = 1
                Exit For
            ElseIf dc.B.Verticals(row1) < v And dc.B.Verticals(row2) > v Then
                ' The bracket test is strict on rising verticals, so ResV lies strictly between
                ' 0 and 1, 1 marks an exact match on row1, and -1 an angle outside the rows.
                ' Example: rows 40 and 60 with v = 45 give (45-40)/(60-40) = 0.25.
                ResV = (v - dc.B.Verticals(row1)) / (dc.B.Verticals(row2) - dc.B.Verticals(row1))
                Exit For
            End If
        Next
        resR = -1

        ' Same search on the horizontals; resR is the fraction from col1 toward col2.
        For col1 = 0 To dc.B.HorizontalCount - 1
            col2 = Math.Min(col1 + 1, dc.B.HorizontalCount - 1)
            If dc.B.Horizontals(col1) = h Then
                resR = 1
                Exit For
            ElseIf dc.B.Horizontals(col1) < h And dc.B.Horizontals(col2) > h Then
                resR = (h - dc.B.Horizontals(col1)) / (dc.B.Horizontals(col2) - dc.B.Horizontals(col1))
                Exit For
            End If

        Next
        Dim resV2 As Single

        If resR <> -1 And ResV <> -1 Then

            ' An exact match on both axes reads the cell directly. One exact axis interpolates
            ' along the other. Otherwise two vertical interpolations are blended by resR. An angle
            ' outside the table on either axis gives 0.
            If ResV = 1 And resR = 1 Then
                resV2 = dc.B.Candelas(row1, col1)
            ElseIf ResV <> 1 And resR = 1 Then
                arVal = dc.B.Candelas(row1, col1)
                brVal = dc.B.Candelas(row2, col1)
                resV2 = GetRatio(arVal, brVal, ResV)

            ElseIf ResV = 1 And resR <> 1 Then
                arVal = dc.B.Candelas(row1, col1)
                ahVal = dc.B.Candelas(row1, col2)
                resV2 = GetRatio(arVal, ahVal, resR)
            Else
                arVal = dc.B.Candelas(row1, col1)
                brVal = dc.B.Candelas(row2, col1)
                resH1 = GetRatio(arVal, brVal, ResV)

                arVal = dc.B.Candelas(row1, col2)
                brVal = dc.B.Candelas(row2, col2)
                resH2 = GetRatio(arVal, brVal, ResV)
                resV2 = GetRatio(resH1, resH2, resR)
            End If

        End If

        Return resV2
    End Function


    ''' <summary>
    ''' Linear interpolation from v1 toward v2 by the fraction Perc. Both branches give v1 + (v2 -
    ''' v1) * Perc. Example: 100 and 200 with 0.25 give 125, and 200 and 100 give 175.
    ''' </summary>
    Public Function GetRatio(ByRef v1 As Single, ByRef v2 As Single, ByRef Perc As Single) As Single
        Dim resR As Single
        If v1 = v2 Then
            Return v1
        ElseIf v1 > v2 Then
            resR = (v1 - v2) * Perc
            resR = v1 - resR
        Else
            resR = (v2 - v1) * Perc
            resR = v1 + resR
        End If
        Return resR
    End Function


    ''' <summary>
    ''' Writes the working copy back and rescans for the peak candela and its indexes. The test is a
    ''' strict greater-than, so the first peak found column by column wins. If no cell exceeds 0,
    ''' the peak indexes keep their old values.
    ''' </summary>
    Private Sub SaveTempArray()
        If MyCoords = PhotomControl1.Enums.CoordSystemTypes.TypeCV Then

            'build new plane arrays
            cc.C.HorizontalCount = tHorNum
            cc.C.VerticalCount = tVertNum

            ' For the C table the counts, angle lists and grid are all rebuilt, so size changes
            ' made by the transforms take effect.
            ReDim cc.C.Horizontals(tHorNum - 1)
            For h = 0 To tHorNum - 1
                cc.C.Horizontals(h) = thorA(h)
            Next

            ReDim cc.C.Verticals(tVertNum - 1)
            For v = 0 To tVertNum - 1
                cc.C.Verticals(v) = tVertA(v)
            Next

            ReDim cc.C.Candelas(tVertNum - 1, tHorNum - 1)
            For h = 0 To tHorNum - 1
                For v = 0 To tVertNum - 1
                    cc.C.Candelas(v, h) = tData(v, h)
                Next
            Next
            cc.C.MaxCdValue = 0
            For h = 0 To cc.C.HorizontalCount - 1
                For v = 0 To cc.C.VerticalCount - 1
                    If cc.C.Candelas(v, h) > cc.C.MaxCdValue Then
                        cc.C.MaxCdValue = cc.C.Candelas(v, h)
                        cc.C.MaxCdHorIndex = h
                        cc.C.MaxCdVertIndex = v


                    End If
                Next
            Next


        Else


            ' For the B table only the cells are copied into the existing grid; the B counts and
            ' angle lists stay as they were.
            For h = 0 To tHorNum - 1
                For v = 0 To tVertNum - 1
                    cc.B.Candelas(v, h) = tData(v, h)
                Next
            Next


            cc.B.MaxCdValue = 0
            For h = 0 To cc.B.HorizontalCount - 1
                For v = 0 To cc.B.VerticalCount - 1
                    If cc.B.Candelas(v, h) > cc.B.MaxCdValue Then
                        cc.B.MaxCdValue = cc.B.Candelas(v, h)
                        cc.B.MaxCdHorIndex = h
                        cc.B.MaxCdVertIndex = v


                    End If
                Next
            Next
        End If

    End Sub


    ''' <summary>
    ''' Stores the table set and the coordinate system, then copies that table's counts, angles and
    ''' candela grid into the working fields that every transform edits.
    ''' </summary>
    Public Sub New(ByVal MyDataClass As PhotomControl1.DataClass, ByVal CoordSystem As PhotomControl1.Enums.CoordSystemTypes)
        cc = MyDataClass
        MyCoords = CoordSystem

        If MyCoords = PhotomControl1.Enums.CoordSystemTypes.TypeCV Then
            tHorNum = cc.C.HorizontalCount
            tVertNum = cc.C.VerticalCount
            ReDim thorA(tHorNum - 1)
            For h = 0 To tHorNum - 1
                thorA(h) = cc.C.Horizontals(h)
            Next
            ReDim tVertA(tVertNum - 1)
            For v = 0 To tVertNum - 1
                tVertA(v) = cc.C.Verticals(v)
            Next
            ReDim tData(tVertNum - 1, tHorNum - 1)
            For h = 0 To tHorNum - 1
                For v = 0 To tVertNum - 1
                    tData(v, h) = cc.C.Candelas(v, h)
                Next
            Next

        Else
            tHorNum = cc.B.HorizontalCount
            tVertNum = cc.B.VerticalCount
            ReDim thorA(tHorNum - 1)
            For h = 0 To tHorNum - 1
                thorA(h) = cc.B.Horizontals(h)
            Next
            ReDim tVertA(tVertNum - 1)
            For v = 0 To tVertNum - 1
                tVertA(v) = cc.B.Verticals(v)
            Next
            ReDim tData(tVertNum - 1, tHorNum - 1)
            For h = 0 To tHorNum - 1
                For v = 0 To tVertNum - 1
                    tData(v, h) = cc.B.Candelas(v, h)
                Next
            Next

        End If
    End Sub

End Class
