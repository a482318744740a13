' Edits one list of angles held in the shared object cc: the horizontal or vertical angles of the
' Type C or Type B set, or the tilt angles with their multipliers. The caller sets MyAngles,
' MyCoords and cc before the form loads. Load then fills ListView3, through the alias lst, and
' sets up the first, last, count and step combos. The checked radio button picks how Button1
' rebuilds the list: by count, by step, from a preset, or as one zero row. Rows can also be edited
' one at a time. Nothing reaches cc until bOK_Click copies the rows back; btn1 closes without
' saving.
Partial Public Class frmAngles
    Inherits System.Windows.Forms.Form

#Region " Constructor "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Global Variables "

    ''' <summary>
    ''' Chooses whether cc.C or cc.B is read and written; the tilt list ignores it.
    ''' </summary>
    Public MyCoords As Coords
    ''' <summary>
    ''' Chooses which list is edited; Load, the calculators, EditAngle and bOK_Click all branch on
    ''' it.
    ''' </summary>
    Public MyAngles As Angles
    Public WasCancel As Boolean
    ''' <summary>
    ''' Set to ListView3 in Load, and every list routine goes through it, so it is Nothing until the
    ''' form has loaded.
    ''' </summary>
    Public lst As System.Windows.Forms.ListView
    ''' <summary>
    ''' Read in Load and overwritten only in bOK_Click.
    ''' </summary>
    Public cc As PhotomControl1.DataClass

    Enum Angles
        Vertical
        Horizontal
        TiltAngles
    End Enum

    Enum Coords
        TypeC
        TypeB
    End Enum

#End Region

#Region " Form Load "

    Private Sub frmAngles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tl As String
        Dim i As Integer
        ' Later code uses lst rather than ListView3, so this alias must be set before any list
        ' work.
        lst = ListView3
        lst.FullRowSelect = True
        lst.GridLines = True

        Combo_Orientate.Visible = False
        Label4.Visible = False

        ' These are only suggestions; the user may type other values, and the calculators parse
        ' the Text property.
        AngleInc.Items.Clear()
        AngleInc.Items.Add("2")
        AngleInc.Items.Add("2.5")
        AngleInc.Items.Add("5")
        AngleInc.Items.Add("10")
        AngleInc.Items.Add("15")
        AngleNum.Items.Clear()
        AngleNum.Items.Add("5")
        AngleNum.Items.Add("10")
        AngleNum.Items.Add("19")
        AngleNum.Items.Add("37")

        ' The tilt branch adds a third "Mult" column, which bOK_Click reads as SubItems(2).
        lst.Columns.Clear()
        lst.Columns.Add("#", 35, System.Windows.Forms.HorizontalAlignment.Right)
        lst.Columns.Add("Angle", 50, System.Windows.Forms.HorizontalAlignment.Right)


        If MyAngles = Angles.Horizontal Then 'Horizontal
            tl = "Edit horizontal angles"
            GroupBox2.Text = "Horizontal Angles"
            ' Type C offers a start of 0 and an end of 90, 180 or 360; the Type B branch offers
            ' only -90 to 90.
            If MyCoords = Coords.TypeC Then
                tl += ", Type C Coordinate Sytem"
                AngleLast.Items.Clear()
                AngleLast.Items.Add("90")
                AngleLast.Items.Add("180")
                AngleLast.Items.Add("360")
                AngleFirst.Items.Clear()
                AngleFirst.Items.Add("0")

                lst.Items.Clear()

                Dim lstv As System.Windows.Forms.ListViewItem
                ' Errors while reading stored angles are swallowed, so the list keeps any rows
                ' added before the failure, and is empty if cc.C is Nothing.
                Try
                    For i = 0 To (cc.C.HorizontalCount - 1)
                        lstv = New System.Windows.Forms.ListViewItem
                        lstv.Text = i + 1 'number
                        lstv.SubItems.Add(cc.C.Horizontals(i))
                        lst.Items.Add(lstv)
                    Next
                Catch ex As Exception

                End Try
            Else
                tl += ", Type B Coordinate Sytem"
                AngleLast.Items.Clear()
                AngleLast.Items.Add("90")
                AngleFirst.Items.Clear()
                AngleFirst.Items.Add("-90")
                lst.Items.Clear()
                Dim lstv As System.Windows.Forms.ListViewItem
                Try
                    For i = 0 To (cc.B.HorizontalCount - 1)
                        lstv = New System.Windows.Forms.ListViewItem
                        lstv.Text = i + 1 'number
                        lstv.SubItems.Add(cc.B.Horizontals(i))
                        lst.Items.Add(lstv)
                    Next
                Catch ex As Exception

                End Try
            End If
        ElseIf MyAngles = Angles.Vertical Then 'vertical
            GroupBox2.Text = "Vertical Angles"
            tl = "Edit vertical angles"
            If MyCoords = Coords.TypeC Then
                tl += ", Type C Coordinate Sytem"
                AngleLast.Items.Clear()
                AngleLast.Items.Add("90")
                AngleLast.Items.Add("180")
                AngleLast.Items.Add("360")
                AngleFirst.Items.Clear()
                AngleFirst.Items.Add("0")

                lst.Items.Clear()
                Dim lstv As System.Windows.Forms.ListViewItem
                Try
                    For i = 0 To (cc.C.VerticalCount - 1)
                        lstv = New System.Windows.Forms.ListViewItem
                        lstv.Text = i + 1 'number
                        lstv.SubItems.Add(cc.C.Verticals(i))
                        lst.Items.Add(lstv)
                    Next
                Catch ex As Exception

                End Try
            Else
                tl += ", Type B Coordinate Sytem"
                AngleLast.Items.Clear()
                AngleLast.Items.Add("90")
                AngleFirst.Items.Clear()
                AngleFirst.Items.Add("-90")

                lst.Items.Clear()
                Dim lstv As System.Windows.Forms.ListViewItem
                Try
                    For i = 0 To (cc.B.VerticalCount - 1)
                        lstv = New System.Windows.Forms.ListViewItem
                        lstv.Text = i + 1 'number
                        lstv.SubItems.Add(cc.B.Verticals(i))
                        lst.Items.Add(lstv)
                    Next
                Catch ex As Exception

                End Try
            End If
        ElseIf MyAngles = Angles.TiltAngles Then
            Combo_Orientate.Visible = True
            Label4.Visible = True
            ' cc.TiltOrientate is 1-based and bOK_Click stores SelectedIndex + 1 back. A stored 0
            ' gives -1, which the next line turns into the first entry.
            Combo_Orientate.SelectedIndex = cc.TiltOrientate - 1
            If Combo_Orientate.SelectedIndex = -1 Then Combo_Orientate.SelectedIndex = 0
            tl = "Edit Tilt Orientation, Angles, and Multipliers"
            GroupBox2.Text = "Tilt Angles"

            ' Presets are not offered for tilt angles.
            RadioButton3.Visible = False  ' make this radio button invisible
            lst.Columns.Add("Mult", 50, System.Windows.Forms.HorizontalAlignment.Right)

            ' set the angle limits
            AngleLast.Items.Clear()
            AngleLast.Items.Add("90")
            AngleLast.Items.Add("180")
            AngleFirst.Items.Clear()
            AngleFirst.Items.Add("0")

            lst.Items.Clear()
            Dim lstv As System.Windows.Forms.ListViewItem
            ' Each row pairs an angle with its multiplier at the same index of the two parallel
            ' tilt arrays.
            For i = 0 To (cc.TiltAngNum - 1)
                lstv = New System.Windows.Forms.ListViewItem
                lstv.Text = i + 1 'number
                lstv.SubItems.Add(cc.TiltAngles(i))
                lstv.SubItems.Add(cc.TiltMultFactors(i))
                lst.Items.Add(lstv)
            Next

        End If
        ' Shows the loaded row count, so count mode starts from the size of the existing list.
        AngleNum.Text = CStr(lst.Items.Count)

        ' The single-angle option is offered only for Type C horizontal angles.
        If MyAngles = Angles.Horizontal And MyCoords = Coords.TypeC Then RadioButton4.Visible = True Else RadioButton4.Visible = False

        ' Defaults to a step of "2.5", the first end value and the only start value. The count
        ' combo is reset to "5" only when nothing was loaded; otherwise it keeps the count set
        ' above.
        AngleInc.SelectedIndex = 1
        AngleLast.SelectedIndex = 0
        AngleFirst.SelectedIndex = 0
        If lst.Items.Count = 0 Then AngleNum.SelectedIndex = 0

        Me.Text = tl

    End Sub

#End Region

#Region " Calculate "

    Public Sub MsgPrompt(ByVal text As String)
        MessageBox.Show(text, "Text Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Spreads AngleNum angles evenly from AngleFirst to AngleLast, both ends included. Numberof
    ''' holds the gaps, one fewer than the angles. For example, 0 to 90 with 10 angles gives 9 gaps
    ''' of 10, rows 0, 10, ..., 90, and the step box then shows 10.
    ''' </summary>
    Private Sub CalcByNum()
        Dim i As Integer
        Dim FirstAngle, LastAngle, Numberof, increment As Single
        Try

            ' If any box fails to parse, a message is shown and the list is left unchanged.
            FirstAngle = CDbl(AngleFirst.Text)
            LastAngle = CDbl(AngleLast.Text)
            Numberof = CDbl(AngleNum.Text) - 1
        Catch ex As Exception
            MsgPrompt("Value is not numeric.")
            Exit Sub
        End Try

        ' With fewer than two angles there is no gap to divide by, so the list is left unchanged.
        If Not IsNumeric(Numberof) Or Numberof < 1 Then
            MsgPrompt("# of angles must be greater than zero.")
            Exit Sub
        End If

        lst.Items.Clear()
        ' If the last angle is below the first, the step is negative and the rows count down; the
        ' step box still shows its size through GetPositive.
        increment = (LastAngle - FirstAngle) / Numberof
        Dim lstv As System.Windows.Forms.ListViewItem
        Dim newvalue As Single = FirstAngle
        For i = 0 To Numberof
            lstv = New System.Windows.Forms.ListViewItem

            lstv.Text = i + 1 ' number
            ' Only the shown text is rounded to two places; newvalue keeps the unrounded running
            ' sum.
            lstv.SubItems.Add(Math.Round(newvalue, 2))
            ' Tilt rows get a default multiplier of 1, so bOK_Click always finds SubItems(2).
            If MyAngles = Angles.TiltAngles Then lstv.SubItems.Add("1")
            lst.Items.Add(lstv)
            newvalue += increment
        Next
        AngleInc.Text = CStr(GetPositive(CSng(Math.Round(increment, 2))))

    End Sub

    ''' <summary>
    ''' Steps from AngleFirst by AngleInc toward AngleLast; the row count is the number of whole
    ''' gaps plus one.
    ''' </summary>
    Private Sub CalcByInc()
        Dim i As Integer
        Dim FirstAngle, LastAngle, Increment As Single
        Dim Numberof As Single
        Try
            FirstAngle = CDbl(AngleFirst.Text)
            LastAngle = CDbl(AngleLast.Text)
            Increment = CDbl(AngleInc.Text)
        Catch ex As Exception
            MsgPrompt("Value is not numeric.")
            Exit Sub
        End Try

        ' The lower bound limits the row count; for example, 0 to 90 yields at most 451 rows.
        If Not IsNumeric(Increment) Or Increment < 0.2 Then
            MsgPrompt("Increment must be greater than 0.2.")
            Exit Sub
        End If

        lst.Items.Clear()
        ' Only whole gaps that fit are taken, so the last row does not pass LastAngle. For example,
        ' 0 to 90 by 7 gives 12 gaps, and the last row is 84.
        Numberof = Int((LastAngle - FirstAngle) / Increment + 0.0001)
        Dim lstv As System.Windows.Forms.ListViewItem
        Dim newvalue As Single = FirstAngle
        For i = 0 To Numberof
            lstv = New System.Windows.Forms.ListViewItem
            lstv.Text = i + 1
            lstv.SubItems.Add(Math.Round(newvalue, 2))
            If MyAngles = Angles.TiltAngles Then lstv.SubItems.Add("1")
            lst.Items.Add(lstv)
            newvalue += Increment
        Next
        ' Shows the row count, gaps plus one; for example, 0 to 90 by 2.5 shows 37.
        AngleNum.Text = CStr(GetPositive(CSng(Math.Round(Numberof, 2))) + 1)

    End Sub

    ''' <summary>
    ''' Replaces the list with a single row at angle 0. Its number column reads "0" rather than "1".
    ''' </summary>
    Private Sub CalcBySingle()
        lst.Items.Clear()
        Dim lstv As System.Windows.Forms.ListViewItem
        lstv = New System.Windows.Forms.ListViewItem
        lstv.Text = "0"
        lstv.SubItems.Add("0")
        lst.Items.Add(lstv)
    End Sub

    ''' <summary>
    ''' Chooses a preset by coordinate type, angle kind and the AngleLast text. Type C vertical uses
    ''' sets 0 to 2 and every other Type C list uses sets 3 to 5; an end text other than "90", "180"
    ''' or "360" matches nothing and leaves the list empty. Type B always uses set 8.
    ''' </summary>
    Private Sub CalcByDefault()
        lst.Items.Clear()
        If MyCoords = Coords.TypeC Then
            If MyAngles = Angles.Vertical Then
                If AngleLast.Text = "90" Then
                    AngleSets(0)
                ElseIf AngleLast.Text = "180" Then
                    AngleSets(1)
                ElseIf AngleLast.Text = "360" Then
                    AngleSets(2)
                End If
            Else
                If AngleLast.Text = "90" Then
                    AngleSets(3)
                ElseIf AngleLast.Text = "180" Then
                    AngleSets(4)
                ElseIf AngleLast.Text = "360" Then
                    AngleSets(5)
                End If
            End If
        Else
            AngleSets(8)
        End If
    End Sub

    ''' <summary>
    ''' ReDim items(n) makes n + 1 slots, but only numOf rows are shown. For example, set 1 computes
    ''' 0 to 185, yet 37 rows from 0 to 180 in steps of 5 appear. Set 2 shows 73 rows from 0 to 360;
    ''' sets 3, 4 and 5 show 10, 19 and 37 rows in steps of 10.
    ''' </summary>
    Private Sub AngleSets(ByVal index As Integer)
        Dim numOf, i As Integer
        Dim items() As Single
        Select Case index
            Case 0 '90 degrees
                ' 23 irregular angles from 0 to 90, packed closer together near 0.
                numOf = 23
                ReDim items(numOf)
                items(0) = 0
                items(1) = 2
                items(2) = 3
                items(3) = 5
                items(4) = 7
                items(5) = 10
                items(6) = 12
                items(7) = 15
                items(8) = 20
                items(9) = 25
                items(10) = 30
                items(11) = 35
                items(12) = 40
                items(13) = 45
                items(14) = 50
                items(15) = 55
                items(16) = 60
                items(17) = 65
                items(18) = 70
                items(19) = 75
                items(20) = 80
                items(21) = 85
                items(22) = 90
            Case 1 ' 180 degrees
                numOf = 37
                ReDim items(numOf)
                For i = 0 To numOf
                    items(i) = i * 5
                Next
            Case 2 '360 degrees
                numOf = 73
                ReDim items(numOf)
                For i = 0 To numOf
                    items(i) = i * 5
                Next
            Case 3 '90 degrees
                numOf = 10
                ReDim items(numOf)
                For i = 0 To numOf
                    items(i) = i * 10
                Next
            Case 4 '180 degrees
                numOf = 19
                ReDim items(numOf)
                For i = 0 To numOf
                    items(i) = i * 10
                Next
            Case 5 '360 degrees
                numOf = 37
                ReDim items(numOf)
                For i = 0 To numOf
                    items(i) = i * 10
                Next
            ' Starts with 28 values falling from 90 to 0, then mirrors them around 0.
            Case 8
                numOf = 27
                ReDim items(numOf * 2 + 1)
                items(0) = 90
                items(1) = 80
                items(2) = 70
                items(3) = 60
                items(4) = 50
                items(5) = 40
                items(6) = 35
                items(7) = 30
                items(8) = 25
                items(9) = 20
                items(10) = 15
                items(11) = 13
                items(12) = 11
                items(13) = 10
                items(14) = 9
                items(15) = 8
                items(16) = 7
                items(17) = 6
                items(18) = 5.5
                items(19) = 5
                items(20) = 4
                items(21) = 3.5
                items(22) = 3
                items(23) = 2
                items(24) = 1.5
                items(25) = 1
                items(26) = 0.5
                items(27) = 0

                ' Each pass copies slot ind, going 26 down to 0, into slot i, going 28 up to 54,
                ' then replaces slot ind with clsWebTransform.MakeNeg of its value. For example,
                ' slot 28 gets 0.5 from slot 26, and slot 54 gets 90 from slot 0. Slot 27 keeps 0
                ' in the middle.
                Dim ind As Integer = 26
                For i = 28 To numOf * 2
                    items(i) = items(ind)
                    items(ind) = clsWebTransform.MakeNeg(items(ind))
                    ind = ind - 1
                Next
                ' 55 rows: slots 0 to 26 hold the MakeNeg results, then 0, then 0.5 up to 90.
                numOf = numOf * 2 + 1

        End Select

        ' An index with no Case leaves numOf at 0, so no rows are added.
        lst.Items.Clear()
        Dim lstv As System.Windows.Forms.ListViewItem
        For i = 0 To numOf - 1
            lstv = New System.Windows.Forms.ListViewItem
            lstv.Text = i + 1 ' number
            lstv.SubItems.Add(items(i))
            lst.Items.Add(lstv)
        Next
    End Sub

#End Region

#Region " Accept Which Angle Set "

    ''' <summary>
    ''' Replaces the chosen array in cc, and its count, with the rows in display order. ReDim makes
    ''' ind + 1 slots, one more than the stored count. Each value is parsed with CSng from the shown
    ''' text, so two-place rounded values are stored as shown.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim ind As Integer = ListView3.Items.Count
        Dim i As Integer
        If MyAngles = Angles.Horizontal Then
            If MyCoords = Coords.TypeC Then
                cc.C.HorizontalCount = ind
                ReDim cc.C.Horizontals(ind)
                For i = 0 To ind - 1
                    cc.C.Horizontals(i) = CSng(lst.Items(i).SubItems(1).Text)
                Next
            Else
                cc.B.HorizontalCount = ind
                ReDim cc.B.Horizontals(ind)
                For i = 0 To ind - 1
                    cc.B.Horizontals(i) = CSng(lst.Items(i).SubItems(1).Text)
                Next
            End If
        ElseIf MyAngles = Angles.Vertical Then
            If MyCoords = Coords.TypeC Then
                cc.C.VerticalCount = ind
                ReDim cc.C.Verticals(ind)
                For i = 0 To ind - 1
                    cc.C.Verticals(i) = CSng(lst.Items(i).SubItems(1).Text)
                Next
            Else
                cc.B.VerticalCount = ind
                ReDim cc.B.Verticals(ind)
                For i = 0 To ind - 1
                    cc.B.Verticals(i) = CSng(lst.Items(i).SubItems(1).Text)
                Next
            End If
        ElseIf MyAngles = Angles.TiltAngles Then
            ' Stored 1-based, matching the - 1 in Load.
            cc.TiltOrientate = (Combo_Orientate.SelectedIndex + 1)
            ' An empty tilt list keeps the old tilt arrays, while the other lists are replaced
            ' even when empty, with a count of 0.
            If lst.Items.Count > 0 Then
                cc.TiltAngNum = ind
                ReDim cc.TiltAngles(cc.TiltAngNum), cc.TiltMultFactors(cc.TiltAngNum)
                For i = 0 To ind - 1
                    cc.TiltAngles(i) = CSng(lst.Items(i).SubItems(1).Text)
                    cc.TiltMultFactors(i) = CSng(lst.Items(i).SubItems(2).Text)
                Next
            End If
        End If
        Me.Close()
    End Sub

#End Region

#Region "Negative/Positive Number"

    ''' <summary>
    ''' Returns the magnitude: for a negative input, jValue - 2 * jValue equals -jValue, so -2.5
    ''' gives 2.5. The argument itself is not changed.
    ''' </summary>
    Function GetPositive(ByRef jValue As Single) As Single
        'Returns a positive value
        If jValue < 0 Then 'negative#
            GetPositive = jValue - (jValue * 2)
        Else
            GetPositive = jValue
        End If
    End Function

#End Region

#Region " Radio Buttons "

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        CheckSelection()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        CheckSelection()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        CheckSelection()
    End Sub

    ''' <summary>
    ''' Enables only the inputs the selected mode uses: the count box in count mode, the step box in
    ''' step mode, and Panel1 unless single-angle mode is checked.
    ''' </summary>
    Public Sub CheckSelection()
        AngleNum.Enabled = RadioButton2.Checked
        AngleInc.Enabled = RadioButton1.Checked
        Panel1.Enabled = Not (RadioButton4.Checked)
    End Sub

#End Region

    ''' <summary>
    ''' The first checked mode in this order wins; if none is checked, the list is left alone.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked Then
            CalcByInc()
        ElseIf RadioButton2.Checked Then
            CalcByNum()
        ElseIf RadioButton3.Checked Then
            CalcByDefault()
        ElseIf RadioButton4.Checked Then
            CalcBySingle()
        End If
    End Sub

    ''' <summary>
    ''' Closes without touching cc, so every change in the list is dropped.
    ''' </summary>
    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        Me.Close()
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Edits the focused row; any error from the edit is swallowed.
    ''' </summary>
    Private Sub ListView3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.DoubleClick
        'read the double click item number
        Try
            EditAngle(lst.FocusedItem)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prompts for a new angle, and for tilt rows also a new multiplier, each prefilled with the
    ''' current text. A blank reply, which is also what Cancel returns, or non-numeric text leaves
    ''' the value unchanged. Accepted text goes through CSng, so "045" is stored as "45".
    ''' </summary>
    Sub EditAngle(ByVal it As System.Windows.Forms.ListViewItem)
        If IsNothing(it) Then Exit Sub
        Dim angleType As String
        If MyAngles = Angles.Horizontal Then
            angleType = "horizontal"
        ElseIf MyAngles = Angles.Vertical Then
            angleType = "vertical"
        Else
            angleType = "tilt"
        End If


        Dim angle As String
        Dim angle2 As Single
        angle = Trim(InputBox("Edit the selected " & angleType & " angle value.", "Edit Angle", it.SubItems(1).Text))
        If angle <> "" And IsNumeric(angle) Then
            angle2 = CSng(angle)
            it.SubItems(1).Text = CStr(angle2)
        End If

        If MyAngles = Angles.TiltAngles Then
            angle = Trim(InputBox("Edit the selected tilt multiplier.", "Edit Multiplier", it.SubItems(2).Text))
            If angle <> "" And IsNumeric(angle) Then
                angle2 = CSng(angle)
                it.SubItems(2).Text = CStr(angle2)
            End If
        End If
    End Sub

    Private Sub ListView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView3.KeyDown
        ' Enter edits the focused row in the same way as a double-click.
        If e.KeyCode = Keys.Enter Then
            Try
                EditAngle(lst.FocusedItem)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Combo_Orientate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Orientate.SelectedIndexChanged

    End Sub
End Class
