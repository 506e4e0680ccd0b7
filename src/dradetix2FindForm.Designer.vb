<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dradetix2FindForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtBoxFindText As System.Windows.Forms.TextBox
    Friend WithEvents chkBoxMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents chkBoxMatchWholeWord As System.Windows.Forms.CheckBox
    Friend WithEvents chkBoxSearchUp As System.Windows.Forms.CheckBox
    Friend WithEvents groupBoxFindScope As System.Windows.Forms.GroupBox
    Friend WithEvents radioButtonCurrentVar As System.Windows.Forms.RadioButton
    Friend WithEvents buttonFind As System.Windows.Forms.Button
    Friend WithEvents buttonFindClose As System.Windows.Forms.Button
    Friend WithEvents radioButtonOpenedVars As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dradetix2FindForm))
        Me.lblFind = New System.Windows.Forms.Label()
        Me.txtBoxFindText = New System.Windows.Forms.TextBox()
        Me.chkBoxMatchCase = New System.Windows.Forms.CheckBox()
        Me.chkBoxMatchWholeWord = New System.Windows.Forms.CheckBox()
        Me.chkBoxSearchUp = New System.Windows.Forms.CheckBox()
        Me.groupBoxFindScope = New System.Windows.Forms.GroupBox()
        Me.radioButtonOpenedVars = New System.Windows.Forms.RadioButton()
        Me.radioButtonCurrentVar = New System.Windows.Forms.RadioButton()
        Me.buttonFind = New System.Windows.Forms.Button()
        Me.buttonFindClose = New System.Windows.Forms.Button()
        Me.groupBoxFindScope.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFind
        '
        Me.lblFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFind.Location = New System.Drawing.Point(16, 16)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(72, 24)
        Me.lblFind.TabIndex = 0
        Me.lblFind.Text = "Fi&nd what:"
        '
        'txtBoxFindText
        '
        Me.txtBoxFindText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxFindText.Location = New System.Drawing.Point(96, 16)
        Me.txtBoxFindText.Name = "txtBoxFindText"
        Me.txtBoxFindText.Size = New System.Drawing.Size(240, 21)
        Me.txtBoxFindText.TabIndex = 1
        '
        'chkBoxMatchCase
        '
        Me.chkBoxMatchCase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBoxMatchCase.Location = New System.Drawing.Point(8, 64)
        Me.chkBoxMatchCase.Name = "chkBoxMatchCase"
        Me.chkBoxMatchCase.Size = New System.Drawing.Size(96, 24)
        Me.chkBoxMatchCase.TabIndex = 2
        Me.chkBoxMatchCase.Text = "Match &case"
        '
        'chkBoxMatchWholeWord
        '
        Me.chkBoxMatchWholeWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBoxMatchWholeWord.Location = New System.Drawing.Point(8, 96)
        Me.chkBoxMatchWholeWord.Name = "chkBoxMatchWholeWord"
        Me.chkBoxMatchWholeWord.Size = New System.Drawing.Size(136, 24)
        Me.chkBoxMatchWholeWord.TabIndex = 3
        Me.chkBoxMatchWholeWord.Text = "Match &whole word"
        '
        'chkBoxSearchUp
        '
        Me.chkBoxSearchUp.Location = New System.Drawing.Point(8, 128)
        Me.chkBoxSearchUp.Name = "chkBoxSearchUp"
        Me.chkBoxSearchUp.Size = New System.Drawing.Size(128, 24)
        Me.chkBoxSearchUp.TabIndex = 4
        Me.chkBoxSearchUp.Text = "Search &up"
        '
        'groupBoxFindScope
        '
        Me.groupBoxFindScope.Controls.Add(Me.radioButtonOpenedVars)
        Me.groupBoxFindScope.Controls.Add(Me.radioButtonCurrentVar)
        Me.groupBoxFindScope.Location = New System.Drawing.Point(152, 48)
        Me.groupBoxFindScope.Name = "groupBoxFindScope"
        Me.groupBoxFindScope.Size = New System.Drawing.Size(184, 104)
        Me.groupBoxFindScope.TabIndex = 5
        Me.groupBoxFindScope.TabStop = False
        Me.groupBoxFindScope.Text = "Search"
        '
        'radioButtonOpenedVars
        '
        Me.radioButtonOpenedVars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButtonOpenedVars.Location = New System.Drawing.Point(16, 64)
        Me.radioButtonOpenedVars.Name = "radioButtonOpenedVars"
        Me.radioButtonOpenedVars.Size = New System.Drawing.Size(144, 24)
        Me.radioButtonOpenedVars.TabIndex = 1
        Me.radioButtonOpenedVars.Text = "All Opened Variables"
        '
        'radioButtonCurrentVar
        '
        Me.radioButtonCurrentVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButtonCurrentVar.Location = New System.Drawing.Point(16, 24)
        Me.radioButtonCurrentVar.Name = "radioButtonCurrentVar"
        Me.radioButtonCurrentVar.Size = New System.Drawing.Size(144, 24)
        Me.radioButtonCurrentVar.TabIndex = 0
        Me.radioButtonCurrentVar.Text = "Current Variable"
        '
        'buttonFind
        '
        Me.buttonFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonFind.Location = New System.Drawing.Point(360, 16)
        Me.buttonFind.Name = "buttonFind"
        Me.buttonFind.Size = New System.Drawing.Size(72, 24)
        Me.buttonFind.TabIndex = 6
        Me.buttonFind.Text = "&Find"
        '
        'buttonFindClose
        '
        Me.buttonFindClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonFindClose.Location = New System.Drawing.Point(360, 64)
        Me.buttonFindClose.Name = "buttonFindClose"
        Me.buttonFindClose.Size = New System.Drawing.Size(72, 24)
        Me.buttonFindClose.TabIndex = 7
        Me.buttonFindClose.Text = "Close"
        '
        'dradetix2FindForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(458, 162)
        Me.Controls.Add(Me.buttonFindClose)
        Me.Controls.Add(Me.buttonFind)
        Me.Controls.Add(Me.groupBoxFindScope)
        Me.Controls.Add(Me.chkBoxSearchUp)
        Me.Controls.Add(Me.chkBoxMatchWholeWord)
        Me.Controls.Add(Me.chkBoxMatchCase)
        Me.Controls.Add(Me.txtBoxFindText)
        Me.Controls.Add(Me.lblFind)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(1100, 60)
        Me.Name = "dradetix2FindForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find"
        Me.groupBoxFindScope.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
