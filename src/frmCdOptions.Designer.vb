<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCdOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCdOptions))
        Me.B_Ave_RightLeft = New System.Windows.Forms.RadioButton()
        Me.B_Ave_TopBottom = New System.Windows.Forms.RadioButton()
        Me.C_RotNadir_180 = New System.Windows.Forms.RadioButton()
        Me.bOK = New System.Windows.Forms.Button()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.C_Average0and180 = New System.Windows.Forms.RadioButton()
        Me.C_AveLeftRight = New System.Windows.Forms.RadioButton()
        Me.C_SingleHorAngle = New System.Windows.Forms.RadioButton()
        Me.Text_MultC = New System.Windows.Forms.TextBox()
        Me.C_MultBy = New System.Windows.Forms.RadioButton()
        Me.C_StartWithZero = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.B_Rotate90 = New System.Windows.Forms.RadioButton()
        Me.Text_MultB = New System.Windows.Forms.TextBox()
        Me.B_MultBy = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Ave_RightLeft
        '
        Me.B_Ave_RightLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Ave_RightLeft.Location = New System.Drawing.Point(12, 30)
        Me.B_Ave_RightLeft.Name = "B_Ave_RightLeft"
        Me.B_Ave_RightLeft.Size = New System.Drawing.Size(388, 23)
        Me.B_Ave_RightLeft.TabIndex = 0
        Me.B_Ave_RightLeft.Text = "Average right and left sides of the photometric web"
        '
        'B_Ave_TopBottom
        '
        Me.B_Ave_TopBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Ave_TopBottom.Location = New System.Drawing.Point(12, 60)
        Me.B_Ave_TopBottom.Name = "B_Ave_TopBottom"
        Me.B_Ave_TopBottom.Size = New System.Drawing.Size(388, 24)
        Me.B_Ave_TopBottom.TabIndex = 1
        Me.B_Ave_TopBottom.Text = "Average top and bottom sides of the photometric web"
        '
        'C_RotNadir_180
        '
        Me.C_RotNadir_180.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C_RotNadir_180.Location = New System.Drawing.Point(13, 35)
        Me.C_RotNadir_180.Name = "C_RotNadir_180"
        Me.C_RotNadir_180.Size = New System.Drawing.Size(487, 23)
        Me.C_RotNadir_180.TabIndex = 0
        Me.C_RotNadir_180.Text = "Invert nadir 180 degrees vertical"
        '
        'bOK
        '
        Me.bOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bOK.Location = New System.Drawing.Point(506, 373)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(90, 22)
        Me.bOK.TabIndex = 2
        Me.bOK.Text = "&OK"
        '
        'btn1
        '
        Me.btn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn1.Location = New System.Drawing.Point(406, 373)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(91, 22)
        Me.btn1.TabIndex = 3
        Me.btn1.Text = "&Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 72)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(588, 292)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage1.Controls.Add(Me.C_Average0and180)
        Me.TabPage1.Controls.Add(Me.C_AveLeftRight)
        Me.TabPage1.Controls.Add(Me.C_SingleHorAngle)
        Me.TabPage1.Controls.Add(Me.Text_MultC)
        Me.TabPage1.Controls.Add(Me.C_MultBy)
        Me.TabPage1.Controls.Add(Me.C_StartWithZero)
        Me.TabPage1.Controls.Add(Me.C_RotNadir_180)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(580, 266)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Type C Options"
        '
        'C_Average0and180
        '
        Me.C_Average0and180.Location = New System.Drawing.Point(13, 138)
        Me.C_Average0and180.Name = "C_Average0and180"
        Me.C_Average0and180.Size = New System.Drawing.Size(373, 20)
        Me.C_Average0and180.TabIndex = 7
        Me.C_Average0and180.Text = "Average only the Nadir(0) and Zenith(180) vertical angles."
        Me.C_Average0and180.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'C_AveLeftRight
        '
        Me.C_AveLeftRight.Location = New System.Drawing.Point(13, 114)
        Me.C_AveLeftRight.Name = "C_AveLeftRight"
        Me.C_AveLeftRight.Size = New System.Drawing.Size(274, 19)
        Me.C_AveLeftRight.TabIndex = 6
        Me.C_AveLeftRight.Text = "Create symmetry 0-180 same as 180-360 horizontal."
        Me.C_AveLeftRight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'C_SingleHorAngle
        '
        Me.C_SingleHorAngle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C_SingleHorAngle.Location = New System.Drawing.Point(13, 89)
        Me.C_SingleHorAngle.Name = "C_SingleHorAngle"
        Me.C_SingleHorAngle.Size = New System.Drawing.Size(564, 20)
        Me.C_SingleHorAngle.TabIndex = 4
        Me.C_SingleHorAngle.Text = "Horizontal symmetry. Average all horizontal angles to a single horizontal angle."
        Me.C_SingleHorAngle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Text_MultC
        '
        Me.Text_MultC.Location = New System.Drawing.Point(186, 59)
        Me.Text_MultC.Name = "Text_MultC"
        Me.Text_MultC.Size = New System.Drawing.Size(42, 21)
        Me.Text_MultC.TabIndex = 3
        Me.Text_MultC.Text = "1"
        Me.Text_MultC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'C_MultBy
        '
        Me.C_MultBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C_MultBy.Location = New System.Drawing.Point(12, 59)
        Me.C_MultBy.Name = "C_MultBy"
        Me.C_MultBy.Size = New System.Drawing.Size(530, 24)
        Me.C_MultBy.TabIndex = 2
        Me.C_MultBy.Text = "Multiply all candela values by:"
        '
        'C_StartWithZero
        '
        Me.C_StartWithZero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C_StartWithZero.Location = New System.Drawing.Point(13, 10)
        Me.C_StartWithZero.Name = "C_StartWithZero"
        Me.C_StartWithZero.Size = New System.Drawing.Size(419, 24)
        Me.C_StartWithZero.TabIndex = 1
        Me.C_StartWithZero.Text = "Re-create vertical angles to start at 0 degrees"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage2.Controls.Add(Me.B_Rotate90)
        Me.TabPage2.Controls.Add(Me.Text_MultB)
        Me.TabPage2.Controls.Add(Me.B_MultBy)
        Me.TabPage2.Controls.Add(Me.B_Ave_RightLeft)
        Me.TabPage2.Controls.Add(Me.B_Ave_TopBottom)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(580, 266)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Type B Options"
        '
        'B_Rotate90
        '
        Me.B_Rotate90.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Rotate90.Location = New System.Drawing.Point(12, 120)
        Me.B_Rotate90.Name = "B_Rotate90"
        Me.B_Rotate90.Size = New System.Drawing.Size(393, 24)
        Me.B_Rotate90.TabIndex = 6
        Me.B_Rotate90.Text = "Rotate photometric web the horizontal axis by 90 deg"
        '
        'Text_MultB
        '
        Me.Text_MultB.Location = New System.Drawing.Point(192, 90)
        Me.Text_MultB.Name = "Text_MultB"
        Me.Text_MultB.Size = New System.Drawing.Size(42, 21)
        Me.Text_MultB.TabIndex = 5
        Me.Text_MultB.Text = "1"
        Me.Text_MultB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'B_MultBy
        '
        Me.B_MultBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_MultBy.Location = New System.Drawing.Point(12, 90)
        Me.B_MultBy.Name = "B_MultBy"
        Me.B_MultBy.Size = New System.Drawing.Size(201, 24)
        Me.B_MultBy.TabIndex = 4
        Me.B_MultBy.Text = "Multiply all candela values by:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(588, 43)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.IndianRed
        Me.Label2.Location = New System.Drawing.Point(9, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(390, 19)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "<- Alteration features are not fully tested, please save before using. ->"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCdOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btn1
        Me.ClientSize = New System.Drawing.Size(600, 398)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.btn1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCdOptions"
        Me.Text = "Alter Photometric Web"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents C_RotNadir_180 As System.Windows.Forms.RadioButton
    Friend WithEvents B_Ave_RightLeft As System.Windows.Forms.RadioButton
    Friend WithEvents B_Ave_TopBottom As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C_StartWithZero As System.Windows.Forms.RadioButton
    Friend WithEvents C_MultBy As System.Windows.Forms.RadioButton
    Friend WithEvents Text_MultB As System.Windows.Forms.TextBox
    Friend WithEvents B_MultBy As System.Windows.Forms.RadioButton
    Friend WithEvents Text_MultC As System.Windows.Forms.TextBox
    Friend WithEvents C_SingleHorAngle As System.Windows.Forms.RadioButton
    Friend WithEvents B_Rotate90 As System.Windows.Forms.RadioButton
    Friend WithEvents C_AveLeftRight As System.Windows.Forms.RadioButton
    Friend WithEvents C_Average0and180 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
