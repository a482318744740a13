<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAngles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents AngleInc As System.Windows.Forms.ComboBox
    Friend WithEvents AngleNum As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AngleFirst As System.Windows.Forms.ComboBox
    Friend WithEvents AngleLast As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Combo_Orientate As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAngles))
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.bOK = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.AngleInc = New System.Windows.Forms.ComboBox
        Me.AngleNum = New System.Windows.Forms.ComboBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.AngleLast = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.Label2 = New System.Windows.Forms.Label
        Me.AngleFirst = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Combo_Orientate = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(12, 78)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(211, 24)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "&Create recommended set of angles"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(12, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(199, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Create angles that increment by:"
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(211, 24)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Create angles with this many angles:"
        '
        'bOK
        '
        Me.bOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bOK.Location = New System.Drawing.Point(396, 324)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(78, 23)
        Me.bOK.TabIndex = 1
        Me.bOK.Text = "&OK"
        '
        'btn1
        '
        Me.btn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn1.Location = New System.Drawing.Point(312, 324)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(78, 23)
        Me.btn1.TabIndex = 2
        Me.btn1.Text = "&Cancel"
        '
        'AngleInc
        '
        Me.AngleInc.Items.AddRange(New Object() {"5", "10", "19", "37"})
        Me.AngleInc.Location = New System.Drawing.Point(228, 18)
        Me.AngleInc.Name = "AngleInc"
        Me.AngleInc.Size = New System.Drawing.Size(60, 21)
        Me.AngleInc.TabIndex = 1
        Me.AngleInc.Text = "0"
        '
        'AngleNum
        '
        Me.AngleNum.Location = New System.Drawing.Point(228, 48)
        Me.AngleNum.Name = "AngleNum"
        Me.AngleNum.Size = New System.Drawing.Size(60, 21)
        Me.AngleNum.TabIndex = 3
        Me.AngleNum.Text = "0"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(12, 108)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(211, 24)
        Me.RadioButton4.TabIndex = 5
        Me.RadioButton4.Text = "&Create single angle at 0 degrees."
        '
        'AngleLast
        '
        Me.AngleLast.Location = New System.Drawing.Point(138, 30)
        Me.AngleLast.Name = "AngleLast"
        Me.AngleLast.Size = New System.Drawing.Size(60, 21)
        Me.AngleLast.TabIndex = 1
        Me.AngleLast.Text = "0"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 23)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Last angle:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.AngleNum)
        Me.GroupBox1.Controls.Add(Me.AngleInc)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 138)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 180)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Define a set of angles"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(156, 150)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(132, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&Apply Selected Angles"
        '
        'ListView3
        '
        Me.ListView3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView3.Location = New System.Drawing.Point(4, 26)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(164, 286)
        Me.ListView3.TabIndex = 0
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "INC"
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Value"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "First angle:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AngleFirst
        '
        Me.AngleFirst.Location = New System.Drawing.Point(138, 6)
        Me.AngleFirst.Name = "AngleFirst"
        Me.AngleFirst.Size = New System.Drawing.Size(60, 21)
        Me.AngleFirst.TabIndex = 0
        Me.AngleFirst.Text = "0"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ListView3)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(300, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 318)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Preview"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.AngleFirst)
        Me.Panel1.Controls.Add(Me.AngleLast)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(96, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 60)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(6, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 36)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Select from the options below to create a set of angles. Double-click on values t" & _
            "o edit."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 19)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "Tilt Orientation:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Combo_Orientate
        '
        Me.Combo_Orientate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Orientate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Orientate.Items.AddRange(New Object() {"Vertical base up or base down", "Horizontal along the 90 degree plane", "Horizontal along the 0 degree plane"})
        Me.Combo_Orientate.Location = New System.Drawing.Point(90, 54)
        Me.Combo_Orientate.Name = "Combo_Orientate"
        Me.Combo_Orientate.Size = New System.Drawing.Size(204, 21)
        Me.Combo_Orientate.TabIndex = 0
        '
        'frmAngles
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btn1
        Me.ClientSize = New System.Drawing.Size(480, 350)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Combo_Orientate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.btn1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAngles"
        Me.Text = "Angles"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
