<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dradetix2intro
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
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents linklblWebSite As System.Windows.Forms.LinkLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dradetix2intro))
        Me.lblAppName = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.linklblWebSite = New System.Windows.Forms.LinkLabel
        Me.buttonClose = New System.Windows.Forms.Button
        Me.pictBoxDradetix = New System.Windows.Forms.PictureBox
        Me.lblSharewareVersion = New System.Windows.Forms.Label
        Me.UEditMainPanel = New System.Windows.Forms.Panel
        CType(Me.pictBoxDradetix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UEditMainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAppName
        '
        Me.lblAppName.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(17, 94)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(82, 24)
        Me.lblAppName.TabIndex = 0
        Me.lblAppName.Text = "UEdit"
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(281, 102)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(88, 16)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version 2.0.2"
        '
        'lblCopyright
        '
        Me.lblCopyright.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(19, 126)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(232, 16)
        Me.lblCopyright.TabIndex = 3
        Me.lblCopyright.Text = "Copyright  Jordan Pike  2013"
        '
        'linklblWebSite
        '
        Me.linklblWebSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linklblWebSite.Location = New System.Drawing.Point(19, 151)
        Me.linklblWebSite.Name = "linklblWebSite"
        Me.linklblWebSite.Size = New System.Drawing.Size(184, 16)
        Me.linklblWebSite.TabIndex = 0
        '
        'buttonClose
        '
        Me.buttonClose.Enabled = False
        Me.buttonClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonClose.Location = New System.Drawing.Point(369, 143)
        Me.buttonClose.Name = "buttonClose"
        Me.buttonClose.Size = New System.Drawing.Size(48, 24)
        Me.buttonClose.TabIndex = 5
        Me.buttonClose.Text = "CLOSE"
        Me.buttonClose.Visible = False
        '
        'pictBoxDradetix
        '
        Me.pictBoxDradetix.Image = CType(resources.GetObject("pictBoxDradetix.Image"), System.Drawing.Image)
        Me.pictBoxDradetix.Location = New System.Drawing.Point(0, 0)
        Me.pictBoxDradetix.Name = "pictBoxDradetix"
        Me.pictBoxDradetix.Size = New System.Drawing.Size(446, 63)
        Me.pictBoxDradetix.TabIndex = 6
        Me.pictBoxDradetix.TabStop = False
        '
        'lblSharewareVersion
        '
        Me.lblSharewareVersion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSharewareVersion.Location = New System.Drawing.Point(105, 104)
        Me.lblSharewareVersion.Name = "lblSharewareVersion"
        Me.lblSharewareVersion.Size = New System.Drawing.Size(153, 16)
        Me.lblSharewareVersion.TabIndex = 7
        '
        'UEditMainPanel
        '
        Me.UEditMainPanel.Controls.Add(Me.lblVersion)
        Me.UEditMainPanel.Controls.Add(Me.lblSharewareVersion)
        Me.UEditMainPanel.Controls.Add(Me.lblAppName)
        Me.UEditMainPanel.Controls.Add(Me.pictBoxDradetix)
        Me.UEditMainPanel.Controls.Add(Me.lblCopyright)
        Me.UEditMainPanel.Controls.Add(Me.buttonClose)
        Me.UEditMainPanel.Controls.Add(Me.linklblWebSite)
        Me.UEditMainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UEditMainPanel.Location = New System.Drawing.Point(0, 0)
        Me.UEditMainPanel.Name = "UEditMainPanel"
        Me.UEditMainPanel.Size = New System.Drawing.Size(446, 233)
        Me.UEditMainPanel.TabIndex = 8
        '
        'dradetix2intro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(446, 233)
        Me.ControlBox = False
        Me.Controls.Add(Me.UEditMainPanel)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dradetix2intro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.pictBoxDradetix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UEditMainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents buttonClose As System.Windows.Forms.Button
    Friend WithEvents pictBoxDradetix As System.Windows.Forms.PictureBox
    Friend WithEvents UEditMainPanel As System.Windows.Forms.Panel
    Friend WithEvents lblSharewareVersion As System.Windows.Forms.Label
End Class
