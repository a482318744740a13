Partial Public Class frmPreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PicBox1 = New System.Windows.Forms.PictureBox
        Me.bOK = New System.Windows.Forms.Button
        CType(Me.PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicBox1
        '
        Me.PicBox1.BackColor = System.Drawing.Color.White
        Me.PicBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicBox1.Location = New System.Drawing.Point(0, 0)
        Me.PicBox1.Name = "PicBox1"
        Me.PicBox1.Size = New System.Drawing.Size(330, 348)
        Me.PicBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicBox1.TabIndex = 71
        Me.PicBox1.TabStop = False
        '
        'bOK
        '
        Me.bOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bOK.Location = New System.Drawing.Point(248, 350)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(78, 23)
        Me.bOK.TabIndex = 72
        Me.bOK.Text = "&OK"
        '
        'frmPreview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bOK
        Me.ClientSize = New System.Drawing.Size(330, 376)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.PicBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreview"
        Me.ShowInTaskbar = False
        Me.Text = "Preview"
        CType(Me.PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
