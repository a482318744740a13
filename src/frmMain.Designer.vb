Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.List_Keywords = New SourceGrid.Grid
        Me.bKW1 = New System.Windows.Forms.Button
        Me.bKeywords = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Grid2 = New SourceGrid.Grid
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TextLampNum = New System.Windows.Forms.ComboBox
        Me.TextCdMult = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextLampLU = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Combo_Coords = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.BlstFactor = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.InputWattage = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lBoxText = New System.Windows.Forms.ComboBox
        Me.lBox2 = New System.Windows.Forms.TextBox
        Me.lLabel1 = New System.Windows.Forms.Label
        Me.lBox1 = New System.Windows.Forms.TextBox
        Me.u3 = New System.Windows.Forms.Label
        Me.u2 = New System.Windows.Forms.Label
        Me.u1 = New System.Windows.Forms.Label
        Me.lLabel3 = New System.Windows.Forms.Label
        Me.lBox3 = New System.Windows.Forms.TextBox
        Me.lLabel2 = New System.Windows.Forms.Label
        Me.TiltLabel = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Link_Tilt = New System.Windows.Forms.LinkLabel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.CA_Note1 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.Text_SaveAs = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bSaveAs = New System.Windows.Forms.Button
        Me.bSave = New System.Windows.Forms.Button
        Me.StatLabel = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Menu_KW1 = New System.Windows.Forms.ContextMenu
        Me.Menu_ApplyKW = New System.Windows.Forms.MenuItem
        Me.Menu_SaveKW = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Menu_CopyKW = New System.Windows.Forms.MenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mSave = New System.Windows.Forms.MenuItem
        Me.mSaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mExit = New System.Windows.Forms.MenuItem
        Me.bEdit = New System.Windows.Forms.MenuItem
        Me.Menu_ResetCd = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mHelp = New System.Windows.Forms.MenuItem
        Me.mRegister = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mAbout = New System.Windows.Forms.MenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GridMenu = New System.Windows.Forms.ContextMenu
        Me.Menu10 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.Menu0 = New System.Windows.Forms.MenuItem
        Me.Menu2 = New System.Windows.Forms.MenuItem
        Me.Menu4 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.Menu1 = New System.Windows.Forms.MenuItem
        Me.Menu3 = New System.Windows.Forms.MenuItem
        Me.Menu5 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.Menu7 = New System.Windows.Forms.MenuItem
        Me.Menu_FullCopy = New System.Windows.Forms.MenuItem
        Me.Menu8 = New System.Windows.Forms.MenuItem
        Me.Menu9 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.Menu_Advanced = New System.Windows.Forms.MenuItem
        Me.Menu_Preview = New System.Windows.Forms.MenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.StatusPanel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusPanel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusPanel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TiltLabel.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Menu
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.bKW1)
        Me.Panel1.Controls.Add(Me.bKeywords)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 465)
        Me.Panel1.TabIndex = 62
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.List_Keywords)
        Me.Panel7.Location = New System.Drawing.Point(0, 36)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(779, 425)
        Me.Panel7.TabIndex = 72
        '
        'List_Keywords
        '
        Me.List_Keywords.AutoSizeMinHeight = 20
        Me.List_Keywords.AutoSizeMinWidth = 20
        Me.List_Keywords.AutoStretchColumnsToFitWidth = False
        Me.List_Keywords.BackColor = System.Drawing.Color.White
        Me.List_Keywords.CellsContainerCursor = System.Windows.Forms.Cursors.Default
        Me.List_Keywords.CellsContainerToolTipText = ""
        Me.List_Keywords.Cols = 10
        Me.List_Keywords.ContextMenuStyle = CType(31, SourceGrid.ContextMenuStyle)
        Me.List_Keywords.CustomScrollArea = New System.Drawing.Size(500, 200)
        Me.List_Keywords.CustomScrollPosition = New System.Drawing.Point(0, 0)
        Me.List_Keywords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List_Keywords.EnableRowColSpan = True
        Me.List_Keywords.FixedCols = 1
        Me.List_Keywords.FixedRows = 1
        Me.List_Keywords.GridScrollPosition = New System.Drawing.Point(0, 0)
        Me.List_Keywords.Location = New System.Drawing.Point(0, 0)
        Me.List_Keywords.Name = "List_Keywords"
        Me.List_Keywords.Redraw = True
        Me.List_Keywords.Rows = 10
        Me.List_Keywords.Size = New System.Drawing.Size(775, 421)
        Me.List_Keywords.SpecialKeys = CType(127, SourceGrid.GridSpecialKeys)
        Me.List_Keywords.TabIndex = 0
        Me.List_Keywords.ToolTipActive = True
        '
        'bKW1
        '
        Me.bKW1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bKW1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bKW1.Location = New System.Drawing.Point(593, 6)
        Me.bKW1.Name = "bKW1"
        Me.bKW1.Size = New System.Drawing.Size(54, 24)
        Me.bKW1.TabIndex = 1
        Me.bKW1.Text = "&More"
        Me.ToolTip1.SetToolTip(Me.bKW1, "See more options on this page")
        '
        'bKeywords
        '
        Me.bKeywords.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bKeywords.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bKeywords.Location = New System.Drawing.Point(653, 6)
        Me.bKeywords.Name = "bKeywords"
        Me.bKeywords.Size = New System.Drawing.Size(126, 24)
        Me.bKeywords.TabIndex = 0
        Me.bKeywords.Text = "More &Keywords"
        Me.ToolTip1.SetToolTip(Me.bKeywords, "Click to add/edit other keywords ")
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Grid2)
        Me.Panel5.Location = New System.Drawing.Point(6, 6)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(598, 353)
        Me.Panel5.TabIndex = 66
        '
        'Grid2
        '
        Me.Grid2.AutoSizeMinHeight = 20
        Me.Grid2.AutoSizeMinWidth = 20
        Me.Grid2.AutoStretchColumnsToFitWidth = False
        Me.Grid2.BackColor = System.Drawing.Color.White
        Me.Grid2.CellsContainerCursor = System.Windows.Forms.Cursors.Default
        Me.Grid2.CellsContainerToolTipText = ""
        Me.Grid2.Cols = 10
        Me.Grid2.ContextMenuStyle = CType(31, SourceGrid.ContextMenuStyle)
        Me.Grid2.CustomScrollArea = New System.Drawing.Size(500, 200)
        Me.Grid2.CustomScrollPosition = New System.Drawing.Point(0, 0)
        Me.Grid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid2.EnableRowColSpan = True
        Me.Grid2.FixedCols = 1
        Me.Grid2.FixedRows = 1
        Me.Grid2.GridScrollPosition = New System.Drawing.Point(0, 0)
        Me.Grid2.Location = New System.Drawing.Point(0, 0)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.Redraw = True
        Me.Grid2.Rows = 10
        Me.Grid2.Size = New System.Drawing.Size(594, 349)
        Me.Grid2.SpecialKeys = CType(127, SourceGrid.GridSpecialKeys)
        Me.Grid2.TabIndex = 0
        Me.Grid2.ToolTipActive = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(788, 492)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(780, 465)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "File Keywords"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.ImageIndex = 3
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(780, 465)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "Properties"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Menu
        Me.Panel6.Controls.Add(Me.GroupBox10)
        Me.Panel6.Controls.Add(Me.GroupBox9)
        Me.Panel6.Controls.Add(Me.GroupBox8)
        Me.Panel6.Controls.Add(Me.GroupBox7)
        Me.Panel6.Controls.Add(Me.TiltLabel)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(780, 465)
        Me.Panel6.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.CheckBox4)
        Me.GroupBox10.Controls.Add(Me.TextLampNum)
        Me.GroupBox10.Controls.Add(Me.TextCdMult)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.TextLampLU)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox10.Location = New System.Drawing.Point(246, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(527, 138)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Lamp Data"
        '
        'CheckBox4
        '
        Me.CheckBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(6, 96)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(216, 18)
        Me.CheckBox4.TabIndex = 63
        Me.CheckBox4.Text = "&Update multiplier based on lamp data."
        Me.CheckBox4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.CheckBox4, "When this is checked the candela multiplier will recalculate when lamp data is al" & _
                "tered.")
        '
        'TextLampNum
        '
        Me.TextLampNum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextLampNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextLampNum.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.TextLampNum.Location = New System.Drawing.Point(126, 15)
        Me.TextLampNum.Name = "TextLampNum"
        Me.TextLampNum.Size = New System.Drawing.Size(73, 21)
        Me.TextLampNum.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextLampNum, "Enter the total number of lamps in the luminaire")
        '
        'TextCdMult
        '
        Me.TextCdMult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCdMult.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextCdMult.Location = New System.Drawing.Point(126, 64)
        Me.TextCdMult.Name = "TextCdMult"
        Me.TextCdMult.Size = New System.Drawing.Size(73, 21)
        Me.TextCdMult.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TextCdMult, "The multiplier applied to each candela value.")
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 23)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Candela Multiplier:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextLampLU
        '
        Me.TextLampLU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextLampLU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextLampLU.Location = New System.Drawing.Point(126, 40)
        Me.TextLampLU.Name = "TextLampLU"
        Me.TextLampLU.Size = New System.Drawing.Size(73, 21)
        Me.TextLampLU.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextLampLU, "Lamp lumens can be found in the lamp manufacture's literature")
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 23)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "Lamp LU(single lamp):"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 23)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Number of Lamps:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.ComboBox1)
        Me.GroupBox9.Controls.Add(Me.Combo_Coords)
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox9.Location = New System.Drawing.Point(4, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(236, 69)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "File Format"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(18, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 23)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "Unit Of Measure:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(24, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 23)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "Photometry Type:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComboBox1.Items.AddRange(New Object() {"Feet", "Meters"})
        Me.ComboBox1.Location = New System.Drawing.Point(126, 40)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(73, 21)
        Me.ComboBox1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ComboBox1, "The uom decides the unit of measure for the luminous opening. ")
        '
        'Combo_Coords
        '
        Me.Combo_Coords.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Coords.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_Coords.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo_Coords.Items.AddRange(New Object() {"Type C", "Type B"})
        Me.Combo_Coords.Location = New System.Drawing.Point(126, 15)
        Me.Combo_Coords.Name = "Combo_Coords"
        Me.Combo_Coords.Size = New System.Drawing.Size(73, 21)
        Me.Combo_Coords.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Combo_Coords, "Changing the photometry type will convert candela values to the requested coordin" & _
                "ate system. (PROMTED)")
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.BlstFactor)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.InputWattage)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox8.Location = New System.Drawing.Point(4, 78)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(236, 66)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Input Power"
        '
        'BlstFactor
        '
        Me.BlstFactor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BlstFactor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BlstFactor.Location = New System.Drawing.Point(126, 40)
        Me.BlstFactor.Name = "BlstFactor"
        Me.BlstFactor.Size = New System.Drawing.Size(73, 21)
        Me.BlstFactor.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.BlstFactor, "Multiplier to compensate for diff between tested ballast and production ballast")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(18, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 23)
        Me.Label18.TabIndex = 69
        Me.Label18.Text = "Ballast Factor:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InputWattage
        '
        Me.InputWattage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputWattage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InputWattage.Location = New System.Drawing.Point(126, 15)
        Me.InputWattage.Name = "InputWattage"
        Me.InputWattage.Size = New System.Drawing.Size(73, 21)
        Me.InputWattage.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.InputWattage, "Luminaire total input wattage at the time of testing")
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(18, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 23)
        Me.Label20.TabIndex = 65
        Me.Label20.Text = "Input Wattage:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.lBoxText)
        Me.GroupBox7.Controls.Add(Me.lBox2)
        Me.GroupBox7.Controls.Add(Me.lLabel1)
        Me.GroupBox7.Controls.Add(Me.lBox1)
        Me.GroupBox7.Controls.Add(Me.u3)
        Me.GroupBox7.Controls.Add(Me.u2)
        Me.GroupBox7.Controls.Add(Me.u1)
        Me.GroupBox7.Controls.Add(Me.lLabel3)
        Me.GroupBox7.Controls.Add(Me.lBox3)
        Me.GroupBox7.Controls.Add(Me.lLabel2)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox7.Location = New System.Drawing.Point(6, 144)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(767, 126)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Luminous Opening"
        '
        'lBoxText
        '
        Me.lBoxText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lBoxText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBoxText.Items.AddRange(New Object() {"Point", "Rectangle", "Rectangle w/Luminous Sides", "Circular", "Vert Cylinder", "Vert Ellipsoidal Cylinder", "Ellipse", "Sphere", "Ellipsoidal Sphere", "Horiz Cylinder along Photometric Horizontal", "Horiz Cylinder Perpendicular to " & _
                "Photometric Horizontal", "Horiz Ellipsoidal Cylinder along Photometric Horizontal", "Horiz Ellipsoidal Cylinder Perpendicular to Photometric Horizontal", "Vert Cirle Facing Photometric Horizontal", "Vert Ellipse Facing Photometric Horizonta" & _
                "l", "Not Defined"})
        Me.lBoxText.Location = New System.Drawing.Point(6, 18)
        Me.lBoxText.Name = "lBoxText"
        Me.lBoxText.Size = New System.Drawing.Size(252, 21)
        Me.lBoxText.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.lBoxText, "Select a basic shape for the luminous opening of the luminaire")
        '
        'lBox2
        '
        Me.lBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lBox2.Location = New System.Drawing.Point(186, 78)
        Me.lBox2.Name = "lBox2"
        Me.lBox2.Size = New System.Drawing.Size(73, 21)
        Me.lBox2.TabIndex = 2
        Me.lBox2.Text = "0"
        '
        'lLabel1
        '
        Me.lLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lLabel1.Location = New System.Drawing.Point(66, 48)
        Me.lLabel1.Name = "lLabel1"
        Me.lLabel1.Size = New System.Drawing.Size(114, 23)
        Me.lLabel1.TabIndex = 52
        Me.lLabel1.Text = "L:"
        Me.lLabel1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lBox1
        '
        Me.lBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lBox1.Location = New System.Drawing.Point(186, 54)
        Me.lBox1.Name = "lBox1"
        Me.lBox1.Size = New System.Drawing.Size(73, 21)
        Me.lBox1.TabIndex = 1
        Me.lBox1.Text = "0"
        '
        'u3
        '
        Me.u3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.u3.Location = New System.Drawing.Point(280, 102)
        Me.u3.Name = "u3"
        Me.u3.Size = New System.Drawing.Size(45, 19)
        Me.u3.TabIndex = 59
        Me.u3.Text = "feet"
        Me.u3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'u2
        '
        Me.u2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.u2.Location = New System.Drawing.Point(280, 78)
        Me.u2.Name = "u2"
        Me.u2.Size = New System.Drawing.Size(45, 18)
        Me.u2.TabIndex = 58
        Me.u2.Text = "feet"
        Me.u2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'u1
        '
        Me.u1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.u1.Location = New System.Drawing.Point(280, 54)
        Me.u1.Name = "u1"
        Me.u1.Size = New System.Drawing.Size(45, 19)
        Me.u1.TabIndex = 57
        Me.u1.Text = "feet"
        Me.u1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lLabel3
        '
        Me.lLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lLabel3.Location = New System.Drawing.Point(66, 96)
        Me.lLabel3.Name = "lLabel3"
        Me.lLabel3.Size = New System.Drawing.Size(114, 23)
        Me.lLabel3.TabIndex = 56
        Me.lLabel3.Text = "H:"
        Me.lLabel3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lBox3
        '
        Me.lBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lBox3.Location = New System.Drawing.Point(186, 102)
        Me.lBox3.Name = "lBox3"
        Me.lBox3.Size = New System.Drawing.Size(73, 21)
        Me.lBox3.TabIndex = 3
        Me.lBox3.Text = "0"
        '
        'lLabel2
        '
        Me.lLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lLabel2.Location = New System.Drawing.Point(66, 72)
        Me.lLabel2.Name = "lLabel2"
        Me.lLabel2.Size = New System.Drawing.Size(114, 23)
        Me.lLabel2.TabIndex = 54
        Me.lLabel2.Text = "W:"
        Me.lLabel2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TiltLabel
        '
        Me.TiltLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TiltLabel.Controls.Add(Me.CheckBox1)
        Me.TiltLabel.Controls.Add(Me.Link_Tilt)
        Me.TiltLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TiltLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TiltLabel.ForeColor = System.Drawing.Color.Maroon
        Me.TiltLabel.Location = New System.Drawing.Point(6, 270)
        Me.TiltLabel.Name = "TiltLabel"
        Me.TiltLabel.Size = New System.Drawing.Size(767, 44)
        Me.TiltLabel.TabIndex = 4
        Me.TiltLabel.TabStop = False
        Me.TiltLabel.Text = "Tilt Angle Multipliers"
        Me.ToolTip1.SetToolTip(Me.TiltLabel, "Apply tilt multipliers to the file.")
        '
        'CheckBox1
        '
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(4, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Use Tilt Factors"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Apply tilt multipliers to the file.")
        '
        'Link_Tilt
        '
        Me.Link_Tilt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link_Tilt.Location = New System.Drawing.Point(120, 18)
        Me.Link_Tilt.Name = "Link_Tilt"
        Me.Link_Tilt.Size = New System.Drawing.Size(132, 19)
        Me.Link_Tilt.TabIndex = 1
        Me.Link_Tilt.TabStop = True
        Me.Link_Tilt.Text = "Edit tilt data..."
        Me.Link_Tilt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Link_Tilt, "Apply tilt multipliers to the file.")
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.CA_Note1)
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(780, 465)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Candela Data"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(306, 410)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 23)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "&Advanced"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(114, 410)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 23)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "&Edit"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(168, 410)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(132, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&Undo Changes [Ctl+Z]"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(6, 410)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Preview [Ctl+P]"
        '
        'CA_Note1
        '
        Me.CA_Note1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CA_Note1.Font = New System.Drawing.Font("Tahoma", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CA_Note1.ForeColor = System.Drawing.Color.Maroon
        Me.CA_Note1.Location = New System.Drawing.Point(384, 405)
        Me.CA_Note1.Name = "CA_Note1"
        Me.CA_Note1.Size = New System.Drawing.Size(233, 30)
        Me.CA_Note1.TabIndex = 71
        Me.CA_Note1.Text = "..."
        Me.CA_Note1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.Text_SaveAs)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.CheckBox3)
        Me.TabPage5.Controls.Add(Me.CheckBox2)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.bSaveAs)
        Me.TabPage5.Controls.Add(Me.bSave)
        Me.TabPage5.Controls.Add(Me.StatLabel)
        Me.TabPage5.ImageIndex = 1
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(780, 465)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Finish"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 18)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Summary"
        '
        'Text_SaveAs
        '
        Me.Text_SaveAs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_SaveAs.Location = New System.Drawing.Point(12, 398)
        Me.Text_SaveAs.Name = "Text_SaveAs"
        Me.Text_SaveAs.Size = New System.Drawing.Size(768, 21)
        Me.Text_SaveAs.TabIndex = 1
        Me.Text_SaveAs.Text = "..."
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(6, 421)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(218, 18)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "When a file has been created:"
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox3.Location = New System.Drawing.Point(264, 439)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(240, 20)
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Text = "View report in Photometrics Pro"
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox2.Location = New System.Drawing.Point(18, 439)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(240, 20)
        Me.CheckBox2.TabIndex = 4
        Me.CheckBox2.Text = "View file source in Photometrics Pro"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(4, 383)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 18)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Working File:"
        '
        'bSaveAs
        '
        Me.bSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSaveAs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSaveAs.Location = New System.Drawing.Point(709, 421)
        Me.bSaveAs.Name = "bSaveAs"
        Me.bSaveAs.Size = New System.Drawing.Size(66, 23)
        Me.bSaveAs.TabIndex = 2
        Me.bSaveAs.Text = "Save &As..."
        Me.ToolTip1.SetToolTip(Me.bSaveAs, "Select a filename, then save. (PROMTED)")
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSave.Location = New System.Drawing.Point(641, 421)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(66, 23)
        Me.bSave.TabIndex = 3
        Me.bSave.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.bSave, "Select to save the edited file. (PROMTED)")
        '
        'StatLabel
        '
        Me.StatLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatLabel.BackColor = System.Drawing.SystemColors.Menu
        Me.StatLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatLabel.Location = New System.Drawing.Point(12, 36)
        Me.StatLabel.Multiline = True
        Me.StatLabel.Name = "StatLabel"
        Me.StatLabel.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.StatLabel.Size = New System.Drawing.Size(768, 342)
        Me.StatLabel.TabIndex = 0
        Me.StatLabel.Text = "..."
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'Menu_KW1
        '
        Me.Menu_KW1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_ApplyKW, Me.Menu_SaveKW, Me.MenuItem1, Me.Menu_CopyKW})
        '
        'Menu_ApplyKW
        '
        Me.Menu_ApplyKW.Index = 0
        Me.Menu_ApplyKW.Text = "Apply default keywords"
        '
        'Menu_SaveKW
        '
        Me.Menu_SaveKW.Index = 1
        Me.Menu_SaveKW.Text = "Save Keywords as defaults"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'Menu_CopyKW
        '
        Me.Menu_CopyKW.Index = 3
        Me.Menu_CopyKW.Text = "Copy keywords to clipboard"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.bEdit, Me.MenuItem8, Me.MenuItem3})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mSave, Me.mSaveAs, Me.MenuItem6, Me.mExit})
        Me.MenuItem2.Text = "&File"
        '
        'mSave
        '
        Me.mSave.Index = 0
        Me.mSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mSave.Text = "&Save"
        '
        'mSaveAs
        '
        Me.mSaveAs.Index = 1
        Me.mSaveAs.Text = "Save &As..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "-"
        '
        'mExit
        '
        Me.mExit.Index = 3
        Me.mExit.Text = "&Exit without saving"
        '
        'bEdit
        '
        Me.bEdit.Index = 1
        Me.bEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_ResetCd})
        Me.bEdit.Text = "&Edit"
        '
        'Menu_ResetCd
        '
        Me.Menu_ResetCd.Index = 0
        Me.Menu_ResetCd.Text = "Undo All"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        Me.MenuItem8.Text = "&View"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuItem9.Text = "File Keywords"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.MenuItem10.Text = "&Properties"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.MenuItem11.Text = "Candela Table"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.MenuItem12.Text = "&Finish"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mHelp, Me.mRegister, Me.MenuItem5, Me.mAbout})
        Me.MenuItem3.Text = "&Help"
        '
        'mHelp
        '
        Me.mHelp.Index = 0
        Me.mHelp.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.mHelp.Text = "&Help Contents"
        '
        'mRegister
        '
        Me.mRegister.Index = 1
        Me.mRegister.Text = "&Program Registration"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'mAbout
        '
        Me.mAbout.Index = 3
        Me.mAbout.Text = "&About"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(788, 492)
        Me.Panel2.TabIndex = 89
        '
        'GridMenu
        '
        Me.GridMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu10, Me.MenuItem7, Me.Menu0, Me.Menu2, Me.Menu4, Me.MenuItem19, Me.Menu1, Me.Menu3, Me.Menu5, Me.MenuItem13, Me.MenuItem20, Me.Menu7, Me.Menu_FullCopy, Me.Menu8, Me.Menu9, Me.MenuItem4, Me.Menu_Advanced, Me.Menu_Preview})
        '
        'Menu10
        '
        Me.Menu10.Index = 0
        Me.Menu10.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.Menu10.Text = "&Undo all candela changes"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'Menu0
        '
        Me.Menu0.Index = 2
        Me.Menu0.Text = "Remove Selected Row"
        '
        'Menu2
        '
        Me.Menu2.Index = 3
        Me.Menu2.Text = "Clear Selected Row"
        '
        'Menu4
        '
        Me.Menu4.Index = 4
        Me.Menu4.Text = "Insert Row"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 5
        Me.MenuItem19.Text = "-"
        '
        'Menu1
        '
        Me.Menu1.Index = 6
        Me.Menu1.Text = "Remove Selected Column"
        '
        'Menu3
        '
        Me.Menu3.Index = 7
        Me.Menu3.Text = "Clear Selected Column"
        '
        'Menu5
        '
        Me.Menu5.Index = 8
        Me.Menu5.Text = "Insert Column"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 9
        Me.MenuItem13.Text = "Set Column Width"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 10
        Me.MenuItem20.Text = "-"
        '
        'Menu7
        '
        Me.Menu7.Index = 11
        Me.Menu7.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.Menu7.Text = "&Copy"
        '
        'Menu_FullCopy
        '
        Me.Menu_FullCopy.Index = 12
        Me.Menu_FullCopy.Text = "Copy Grid to Clipboard"
        '
        'Menu8
        '
        Me.Menu8.Index = 13
        Me.Menu8.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.Menu8.Text = "&Paste"
        '
        'Menu9
        '
        Me.Menu9.Index = 14
        Me.Menu9.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.Menu9.Text = "Select All"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 15
        Me.MenuItem4.Text = "-"
        '
        'Menu_Advanced
        '
        Me.Menu_Advanced.Index = 16
        Me.Menu_Advanced.Text = "&Advanced Grid Changes"
        '
        'Menu_Preview
        '
        Me.Menu_Preview.Index = 17
        Me.Menu_Preview.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.Menu_Preview.Text = "&Show Plot Preview"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusPanel1, Me.StatusPanel2, Me.StatusPanel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(788, 24)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusPanel1
        '
        Me.StatusPanel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusPanel1.Name = "StatusPanel1"
        Me.StatusPanel1.Size = New System.Drawing.Size(745, 19)
        Me.StatusPanel1.Spring = True
        Me.StatusPanel1.Text = "Loading File Info..."
        Me.StatusPanel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusPanel2
        '
        Me.StatusPanel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusPanel2.Name = "StatusPanel2"
        Me.StatusPanel2.Size = New System.Drawing.Size(14, 19)
        Me.StatusPanel2.Text = " "
        '
        'StatusPanel3
        '
        Me.StatusPanel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusPanel3.Name = "StatusPanel3"
        Me.StatusPanel3.Size = New System.Drawing.Size(14, 19)
        Me.StatusPanel3.Text = " "
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(788, 492)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(459, 445)
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "FileBuilder"
        Me.Panel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TiltLabel.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
