<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserName))
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.cmdDone = New System.Windows.Forms.Button
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.txtRoot = New System.Windows.Forms.TextBox
        Me.cboRoot = New System.Windows.Forms.ComboBox
        Me.cmdColor = New System.Windows.Forms.Button
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.SuspendLayout()
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(7, 23)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(134, 20)
        Me.txtUserName.TabIndex = 0
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(166, 101)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(75, 23)
        Me.cmdDone.TabIndex = 1
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseVisualStyleBackColor = True
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.SystemColors.Control
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInfo.ForeColor = System.Drawing.Color.Blue
        Me.txtInfo.Location = New System.Drawing.Point(7, 7)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(234, 17)
        Me.txtInfo.TabIndex = 2
        Me.txtInfo.Text = "Enter the text to be displayed above the diagram:"
        '
        'chkAuto
        '
        Me.chkAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAuto.AutoSize = True
        Me.chkAuto.ForeColor = System.Drawing.Color.Gray
        Me.chkAuto.Location = New System.Drawing.Point(7, 105)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(131, 17)
        Me.chkAuto.TabIndex = 3
        Me.chkAuto.Text = "Use Automatic Names"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'txtRoot
        '
        Me.txtRoot.BackColor = System.Drawing.SystemColors.Control
        Me.txtRoot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRoot.ForeColor = System.Drawing.Color.Blue
        Me.txtRoot.Location = New System.Drawing.Point(7, 53)
        Me.txtRoot.Multiline = True
        Me.txtRoot.Name = "txtRoot"
        Me.txtRoot.ReadOnly = True
        Me.txtRoot.Size = New System.Drawing.Size(234, 17)
        Me.txtRoot.TabIndex = 4
        Me.txtRoot.Text = "Root Note and Color"
        '
        'cboRoot
        '
        Me.cboRoot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRoot.FormattingEnabled = True
        Me.cboRoot.Location = New System.Drawing.Point(7, 70)
        Me.cboRoot.Name = "cboRoot"
        Me.cboRoot.Size = New System.Drawing.Size(121, 21)
        Me.cboRoot.TabIndex = 5
        '
        'cmdColor
        '
        Me.cmdColor.BackColor = System.Drawing.Color.Black
        Me.cmdColor.Location = New System.Drawing.Point(134, 69)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.Size = New System.Drawing.Size(55, 23)
        Me.cmdColor.TabIndex = 37
        Me.cmdColor.UseVisualStyleBackColor = False
        '
        'frmUserName
        '
        Me.AcceptButton = Me.cmdDone
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 127)
        Me.Controls.Add(Me.cmdColor)
        Me.Controls.Add(Me.cboRoot)
        Me.Controls.Add(Me.txtRoot)
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.txtUserName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUserName"
        Me.Text = "Custom Chord Name"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents txtRoot As System.Windows.Forms.TextBox
    Friend WithEvents cboRoot As System.Windows.Forms.ComboBox
    Friend WithEvents cmdColor As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
