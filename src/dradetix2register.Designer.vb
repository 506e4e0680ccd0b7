<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dradetix2register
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
    Friend WithEvents lblRegister1 As System.Windows.Forms.Label
    Friend WithEvents pictBoxRegister As System.Windows.Forms.PictureBox
    Friend WithEvents buttonRegister As System.Windows.Forms.Button
    Friend WithEvents lblProg1 As System.Windows.Forms.Label
    Friend WithEvents pictBoxProg1 As System.Windows.Forms.PictureBox
    Friend WithEvents richTextBoxRegister As System.Windows.Forms.RichTextBox
    Friend WithEvents linklabelRegister1 As System.Windows.Forms.LinkLabel
    Friend WithEvents richTextBoxRegister2 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblProg2 As System.Windows.Forms.Label
    Friend WithEvents pictBoxProg2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblRegister2 As System.Windows.Forms.Label
    Friend WithEvents pictBoxProg3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFeatures As System.Windows.Forms.Label
    Friend WithEvents PictureBoxFeature1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxFeature2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxFeature3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents lblProg3 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dradetix2register))
        Me.lblRegister1 = New System.Windows.Forms.Label
        Me.pictBoxRegister = New System.Windows.Forms.PictureBox
        Me.buttonRegister = New System.Windows.Forms.Button
        Me.lblProg1 = New System.Windows.Forms.Label
        Me.pictBoxProg1 = New System.Windows.Forms.PictureBox
        Me.richTextBoxRegister = New System.Windows.Forms.RichTextBox
        Me.richTextBoxRegister2 = New System.Windows.Forms.RichTextBox
        Me.linklabelRegister1 = New System.Windows.Forms.LinkLabel
        Me.lblProg2 = New System.Windows.Forms.Label
        Me.pictBoxProg2 = New System.Windows.Forms.PictureBox
        Me.lblRegister2 = New System.Windows.Forms.Label
        Me.pictBoxProg3 = New System.Windows.Forms.PictureBox
        Me.lblProg3 = New System.Windows.Forms.Label
        Me.lblFeatures = New System.Windows.Forms.Label
        Me.PictureBoxFeature1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxFeature2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxFeature3 = New System.Windows.Forms.PictureBox
        Me.lblOrder = New System.Windows.Forms.Label
        CType(Me.pictBoxRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxProg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxProg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxProg3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxFeature1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxFeature2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxFeature3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRegister1
        '
        Me.lblRegister1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegister1.Location = New System.Drawing.Point(16, 16)
        Me.lblRegister1.Name = "lblRegister1"
        Me.lblRegister1.Size = New System.Drawing.Size(144, 32)
        Me.lblRegister1.TabIndex = 0
        '
        'pictBoxRegister
        '
        Me.pictBoxRegister.Image = CType(resources.GetObject("pictBoxRegister.Image"), System.Drawing.Image)
        Me.pictBoxRegister.Location = New System.Drawing.Point(16, 16)
        Me.pictBoxRegister.Name = "pictBoxRegister"
        Me.pictBoxRegister.Size = New System.Drawing.Size(446, 63)
        Me.pictBoxRegister.TabIndex = 1
        Me.pictBoxRegister.TabStop = False
        '
        'buttonRegister
        '
        Me.buttonRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonRegister.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonRegister.Location = New System.Drawing.Point(251, 679)
        Me.buttonRegister.Name = "buttonRegister"
        Me.buttonRegister.Size = New System.Drawing.Size(80, 19)
        Me.buttonRegister.TabIndex = 3
        Me.buttonRegister.Text = "OK"
        '
        'lblProg1
        '
        Me.lblProg1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg1.Location = New System.Drawing.Point(69, 516)
        Me.lblProg1.Name = "lblProg1"
        Me.lblProg1.Size = New System.Drawing.Size(64, 14)
        Me.lblProg1.TabIndex = 4
        Me.lblProg1.Text = "Solitaire"
        '
        'pictBoxProg1
        '
        Me.pictBoxProg1.Image = CType(resources.GetObject("pictBoxProg1.Image"), System.Drawing.Image)
        Me.pictBoxProg1.Location = New System.Drawing.Point(23, 533)
        Me.pictBoxProg1.Name = "pictBoxProg1"
        Me.pictBoxProg1.Size = New System.Drawing.Size(136, 72)
        Me.pictBoxProg1.TabIndex = 5
        Me.pictBoxProg1.TabStop = False
        '
        'richTextBoxRegister
        '
        Me.richTextBoxRegister.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richTextBoxRegister.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richTextBoxRegister.Location = New System.Drawing.Point(12, 93)
        Me.richTextBoxRegister.Name = "richTextBoxRegister"
        Me.richTextBoxRegister.ReadOnly = True
        Me.richTextBoxRegister.Size = New System.Drawing.Size(402, 285)
        Me.richTextBoxRegister.TabIndex = 6
        Me.richTextBoxRegister.Text = resources.GetString("richTextBoxRegister.Text")
        '
        'richTextBoxRegister2
        '
        Me.richTextBoxRegister2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richTextBoxRegister2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richTextBoxRegister2.Location = New System.Drawing.Point(12, 401)
        Me.richTextBoxRegister2.Name = "richTextBoxRegister2"
        Me.richTextBoxRegister2.ReadOnly = True
        Me.richTextBoxRegister2.Size = New System.Drawing.Size(590, 115)
        Me.richTextBoxRegister2.TabIndex = 7
        Me.richTextBoxRegister2.Text = resources.GetString("richTextBoxRegister2.Text")
        '
        'linklabelRegister1
        '
        Me.linklabelRegister1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linklabelRegister1.Location = New System.Drawing.Point(492, 69)
        Me.linklabelRegister1.Name = "linklabelRegister1"
        Me.linklabelRegister1.Size = New System.Drawing.Size(112, 24)
        Me.linklabelRegister1.TabIndex = 8
        Me.linklabelRegister1.TabStop = True
        Me.linklabelRegister1.Text = "www.paypal.com"
        '
        'lblProg2
        '
        Me.lblProg2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg2.Location = New System.Drawing.Point(248, 516)
        Me.lblProg2.Name = "lblProg2"
        Me.lblProg2.Size = New System.Drawing.Size(94, 13)
        Me.lblProg2.TabIndex = 9
        Me.lblProg2.Text = "My Clock Plus"
        '
        'pictBoxProg2
        '
        Me.pictBoxProg2.Image = CType(resources.GetObject("pictBoxProg2.Image"), System.Drawing.Image)
        Me.pictBoxProg2.Location = New System.Drawing.Point(226, 533)
        Me.pictBoxProg2.Name = "pictBoxProg2"
        Me.pictBoxProg2.Size = New System.Drawing.Size(136, 72)
        Me.pictBoxProg2.TabIndex = 10
        Me.pictBoxProg2.TabStop = False
        '
        'lblRegister2
        '
        Me.lblRegister2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegister2.Location = New System.Drawing.Point(125, 381)
        Me.lblRegister2.Name = "lblRegister2"
        Me.lblRegister2.Size = New System.Drawing.Size(337, 18)
        Me.lblRegister2.TabIndex = 11
        Me.lblRegister2.Text = "* Bonus * FREE With UEdit Advanced Edition Order"
        '
        'pictBoxProg3
        '
        Me.pictBoxProg3.Image = CType(resources.GetObject("pictBoxProg3.Image"), System.Drawing.Image)
        Me.pictBoxProg3.Location = New System.Drawing.Point(435, 533)
        Me.pictBoxProg3.Name = "pictBoxProg3"
        Me.pictBoxProg3.Size = New System.Drawing.Size(136, 72)
        Me.pictBoxProg3.TabIndex = 12
        Me.pictBoxProg3.TabStop = False
        '
        'lblProg3
        '
        Me.lblProg3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg3.Location = New System.Drawing.Point(473, 512)
        Me.lblProg3.Name = "lblProg3"
        Me.lblProg3.Size = New System.Drawing.Size(61, 18)
        Me.lblProg3.TabIndex = 13
        Me.lblProg3.Text = "Car Data"
        '
        'lblFeatures
        '
        Me.lblFeatures.AutoSize = True
        Me.lblFeatures.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeatures.Location = New System.Drawing.Point(424, 93)
        Me.lblFeatures.Name = "lblFeatures"
        Me.lblFeatures.Size = New System.Drawing.Size(137, 14)
        Me.lblFeatures.TabIndex = 14
        Me.lblFeatures.Text = "Advanced Edition Features"
        '
        'PictureBoxFeature1
        '
        Me.PictureBoxFeature1.Image = CType(resources.GetObject("PictureBoxFeature1.Image"), System.Drawing.Image)
        Me.PictureBoxFeature1.Location = New System.Drawing.Point(427, 110)
        Me.PictureBoxFeature1.Name = "PictureBoxFeature1"
        Me.PictureBoxFeature1.Size = New System.Drawing.Size(145, 111)
        Me.PictureBoxFeature1.TabIndex = 15
        Me.PictureBoxFeature1.TabStop = False
        '
        'PictureBoxFeature2
        '
        Me.PictureBoxFeature2.Image = CType(resources.GetObject("PictureBoxFeature2.Image"), System.Drawing.Image)
        Me.PictureBoxFeature2.Location = New System.Drawing.Point(427, 227)
        Me.PictureBoxFeature2.Name = "PictureBoxFeature2"
        Me.PictureBoxFeature2.Size = New System.Drawing.Size(177, 90)
        Me.PictureBoxFeature2.TabIndex = 16
        Me.PictureBoxFeature2.TabStop = False
        '
        'PictureBoxFeature3
        '
        Me.PictureBoxFeature3.Image = CType(resources.GetObject("PictureBoxFeature3.Image"), System.Drawing.Image)
        Me.PictureBoxFeature3.Location = New System.Drawing.Point(427, 323)
        Me.PictureBoxFeature3.Name = "PictureBoxFeature3"
        Me.PictureBoxFeature3.Size = New System.Drawing.Size(145, 55)
        Me.PictureBoxFeature3.TabIndex = 17
        Me.PictureBoxFeature3.TabStop = False
        '
        'lblOrder
        '
        Me.lblOrder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.Location = New System.Drawing.Point(9, 608)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(556, 68)
        Me.lblOrder.TabIndex = 18
        Me.lblOrder.Text = resources.GetString("lblOrder.Text")
        '
        'dradetix2register
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.buttonRegister
        Me.ClientSize = New System.Drawing.Size(614, 701)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblOrder)
        Me.Controls.Add(Me.PictureBoxFeature3)
        Me.Controls.Add(Me.PictureBoxFeature2)
        Me.Controls.Add(Me.PictureBoxFeature1)
        Me.Controls.Add(Me.lblFeatures)
        Me.Controls.Add(Me.lblProg3)
        Me.Controls.Add(Me.pictBoxProg3)
        Me.Controls.Add(Me.lblRegister2)
        Me.Controls.Add(Me.pictBoxProg2)
        Me.Controls.Add(Me.lblProg2)
        Me.Controls.Add(Me.linklabelRegister1)
        Me.Controls.Add(Me.richTextBoxRegister2)
        Me.Controls.Add(Me.richTextBoxRegister)
        Me.Controls.Add(Me.pictBoxProg1)
        Me.Controls.Add(Me.lblProg1)
        Me.Controls.Add(Me.buttonRegister)
        Me.Controls.Add(Me.pictBoxRegister)
        Me.Controls.Add(Me.lblRegister1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dradetix2register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Edition"
        Me.TopMost = True
        CType(Me.pictBoxRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxProg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxProg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxProg3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxFeature1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxFeature2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxFeature3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
