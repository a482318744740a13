''' <summary>Small form to display options for working with photometric web
''' angles and values</summary>
Public Class frmCdOptions
    Inherits System.Windows.Forms.Form

    Enum Coords
        TypeC
        TypeB
    End Enum
    Enum Angles
        Vertical
        Horizontal
    End Enum

    Public MyCoords As Coords
    Public MyAngles As Angles
    Public WasCancel As Boolean

    Private lst As ListView

    Public cc As PhotomControl1.DataClass

    ''' <summary>
    ''' Runs before the form shows, so MyCoords and cc must already be set. For TypeC it turns off
    ''' options that would do nothing. Start-with-zero is off when the first vertical is already 0.
    ''' Left-right averaging needs the last horizontal to be at least 350; horizontals 0 to 355
    ''' enable it, while 0 to 90 disable it.
    ''' </summary>
    Private Sub frmCdOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set the start options

        If Me.MyCoords = Coords.TypeC Then
            'disable the zero option if verts start with zero
            C_StartWithZero.Enabled = (cc.C.Verticals(0) <> 0)
            'disable left-right average if not relevant
            C_AveLeftRight.Enabled = cc.C.Horizontals(cc.C.HorizontalCount - 1) >= 350
            ' Only the tab for the current coordinate system stays enabled, so options from the
            ' other system cannot be picked.
            TabPage2.Enabled = False
            TabControl1.SelectedTab = TabPage1
            TabPage1.Select()
        Else
            TabPage1.Enabled = False
            TabControl1.SelectedTab = TabPage2
            TabPage2.Select()
        End If

        ' The multiplier boxes stay disabled until their check box is ticked; the CheckedChanged
        ' handlers below turn them on and off.
        Text_MultB.Enabled = False
        Text_MultC.Enabled = False
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        'run the selected transform
        WasCancel = False
        Cursor.Current = Cursors.WaitCursor
        ' Each transform method returns True on success, and only then is cc replaced with the
        ' transformed cd.cc. On failure the caller's data is left as it was.
        Dim cd As New clsWebTransform(cc, MyCoords)
        ' In this If/ElseIf chain only the first ticked option that matches MyCoords runs, so one
        ' OK applies one transform.
        If C_RotNadir_180.Checked And MyCoords = Coords.TypeC Then
            'rotate 180 degs
            If cd.C_RotateNadir180Deg Then cc = cd.cc

        ElseIf C_StartWithZero.Checked And MyCoords = Coords.TypeC Then
            'start with zero
            If cd.C_StartVertsWithZero Then cc = cd.cc

        ElseIf C_MultBy.Checked And MyCoords = Coords.TypeC Then
            'mult by
            If cd.ApplyCDMultiplier(Text_MultC.Text) Then cc = cd.cc

        ElseIf C_SingleHorAngle.Checked And MyCoords = Coords.TypeC Then
            If cd.C_SingleHorAngle = True Then cc = cd.cc
        ElseIf C_AveLeftRight.Checked And MyCoords = Coords.TypeC Then
            If cd.C_AveLeftRightFrom360 = True Then cc = cd.cc

        ElseIf C_Average0and180.Checked And MyCoords = Coords.TypeC Then
            If cd.C_Average0and180verticals = True Then cc = cd.cc

        ElseIf B_Ave_RightLeft.Checked And MyCoords = Coords.TypeB Then
            If cd.B_Ave_RightLeft = True Then cc = cd.cc
        ElseIf B_Ave_TopBottom.Checked And MyCoords = Coords.TypeB Then
            If cd.B_Ave_TopBottom = True Then cc = cd.cc
        ElseIf B_Rotate90.Checked And MyCoords = Coords.TypeB Then
            If cd.B_HorizontalRotateWeb90 = True Then cc = cd.cc
        ElseIf B_MultBy.Checked And MyCoords = Coords.TypeB Then
            If cd.ApplyCDMultiplier(Text_MultB.Text) Then cc = cd.cc
        End If
        cd = Nothing
        Cursor.Current = Cursors.Default
        ' Handles pending messages so the cursor reset takes effect before the form closes.
        Application.DoEvents()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only sets the flag; the caller checks WasCancel, and cc stays unchanged because no transform
    ''' ran.
    ''' </summary>
    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        'cancel - do nothing
        Me.WasCancel = True
    End Sub

    Private Sub B_MultBy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_MultBy.CheckedChanged
        Text_MultB.Enabled = B_MultBy.Checked
    End Sub

    Private Sub C_MultBy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_MultBy.CheckedChanged
        Text_MultC.Enabled = C_MultBy.Checked
    End Sub


    Private Sub C_AveLeftRight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_AveLeftRight.CheckedChanged
    End Sub

    Private Sub C_SingleHorAngle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_SingleHorAngle.CheckedChanged
    End Sub
End Class
