<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSave
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSave))
        Me.cmdExit = New System.Windows.Forms.Button
        Me.chkSaveQC3 = New System.Windows.Forms.CheckBox
        Me.chkSaveGraphic = New System.Windows.Forms.CheckBox
        Me.pnlGraphics = New System.Windows.Forms.Panel
        Me.cboGraphicSize = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboGraphicFormat = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlCustom = New System.Windows.Forms.Panel
        Me.txtCustomWidth = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.FBDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.txtSaveFolder = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.pnlGraphics.SuspendLayout()
        Me.pnlCustom.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(280, 129)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(62, 38)
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "Save"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'chkSaveQC3
        '
        Me.chkSaveQC3.AutoSize = True
        Me.chkSaveQC3.Checked = True
        Me.chkSaveQC3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveQC3.Location = New System.Drawing.Point(9, 54)
        Me.chkSaveQC3.Name = "chkSaveQC3"
        Me.chkSaveQC3.Size = New System.Drawing.Size(154, 17)
        Me.chkSaveQC3.TabIndex = 20
        Me.chkSaveQC3.Text = "Save IxneNo QC3 Files"
        Me.chkSaveQC3.UseVisualStyleBackColor = True
        '
        'chkSaveGraphic
        '
        Me.chkSaveGraphic.AutoSize = True
        Me.chkSaveGraphic.Checked = True
        Me.chkSaveGraphic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveGraphic.Location = New System.Drawing.Point(9, 74)
        Me.chkSaveGraphic.Name = "chkSaveGraphic"
        Me.chkSaveGraphic.Size = New System.Drawing.Size(128, 17)
        Me.chkSaveGraphic.TabIndex = 21
        Me.chkSaveGraphic.Text = "Save Graphic Images"
        Me.chkSaveGraphic.UseVisualStyleBackColor = True
        '
        'pnlGraphics
        '
        Me.pnlGraphics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGraphics.Controls.Add(Me.cboGraphicSize)
        Me.pnlGraphics.Controls.Add(Me.Label4)
        Me.pnlGraphics.Controls.Add(Me.cboGraphicFormat)
        Me.pnlGraphics.Controls.Add(Me.Label3)
        Me.pnlGraphics.Location = New System.Drawing.Point(30, 93)
        Me.pnlGraphics.Name = "pnlGraphics"
        Me.pnlGraphics.Size = New System.Drawing.Size(229, 48)
        Me.pnlGraphics.TabIndex = 22
        '
        'cboGraphicSize
        '
        Me.cboGraphicSize.FormattingEnabled = True
        Me.cboGraphicSize.Items.AddRange(New Object() {"Default Width (88)", "Tiny Width (50)", "Custom Width"})
        Me.cboGraphicSize.Location = New System.Drawing.Point(85, 22)
        Me.cboGraphicSize.Name = "cboGraphicSize"
        Me.cboGraphicSize.Size = New System.Drawing.Size(141, 21)
        Me.cboGraphicSize.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Graphic Size:"
        '
        'cboGraphicFormat
        '
        Me.cboGraphicFormat.FormattingEnabled = True
        Me.cboGraphicFormat.Items.AddRange(New Object() {"BMP (*.bmp)", "JPEG (*.jpg)", "PNG (*.png)"})
        Me.cboGraphicFormat.Location = New System.Drawing.Point(85, 3)
        Me.cboGraphicFormat.Name = "cboGraphicFormat"
        Me.cboGraphicFormat.Size = New System.Drawing.Size(141, 21)
        Me.cboGraphicFormat.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Graphic Format:"
        '
        'pnlCustom
        '
        Me.pnlCustom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCustom.Controls.Add(Me.txtCustomWidth)
        Me.pnlCustom.Controls.Add(Me.Label1)
        Me.pnlCustom.Location = New System.Drawing.Point(142, 142)
        Me.pnlCustom.Name = "pnlCustom"
        Me.pnlCustom.Size = New System.Drawing.Size(117, 25)
        Me.pnlCustom.TabIndex = 23
        '
        'txtCustomWidth
        '
        Me.txtCustomWidth.Location = New System.Drawing.Point(83, 3)
        Me.txtCustomWidth.Name = "txtCustomWidth"
        Me.txtCustomWidth.Size = New System.Drawing.Size(30, 20)
        Me.txtCustomWidth.TabIndex = 3
        Me.txtCustomWidth.Text = "88"
        Me.txtCustomWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Graphic Width:"
        '
        'txtSaveFolder
        '
        Me.txtSaveFolder.Location = New System.Drawing.Point(8, 28)
        Me.txtSaveFolder.Name = "txtSaveFolder"
        Me.txtSaveFolder.Size = New System.Drawing.Size(334, 20)
        Me.txtSaveFolder.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Folder to save files to:"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(280, 51)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(62, 30)
        Me.cmdBrowse.TabIndex = 26
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'frmSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 172)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSaveFolder)
        Me.Controls.Add(Me.pnlCustom)
        Me.Controls.Add(Me.pnlGraphics)
        Me.Controls.Add(Me.chkSaveGraphic)
        Me.Controls.Add(Me.chkSaveQC3)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSave"
        Me.Text = "Save Files"
        Me.pnlGraphics.ResumeLayout(False)
        Me.pnlGraphics.PerformLayout()
        Me.pnlCustom.ResumeLayout(False)
        Me.pnlCustom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents chkSaveQC3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveGraphic As System.Windows.Forms.CheckBox
    Friend WithEvents pnlGraphics As System.Windows.Forms.Panel
    Friend WithEvents cboGraphicSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboGraphicFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlCustom As System.Windows.Forms.Panel
    Friend WithEvents txtCustomWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FBDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtSaveFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
End Class
