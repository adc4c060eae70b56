<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChordDef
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChordDef))
        Me.lstChords = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLongName = New System.Windows.Forms.TextBox
        Me.txtShorthand = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtSample = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdDiscardChanges = New System.Windows.Forms.Button
        Me.cmdSaveChanges = New System.Windows.Forms.Button
        Me.cmdRestoreAll = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstChords
        '
        Me.lstChords.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstChords.FormattingEnabled = True
        Me.lstChords.ItemHeight = 16
        Me.lstChords.Location = New System.Drawing.Point(6, 7)
        Me.lstChords.Name = "lstChords"
        Me.lstChords.Size = New System.Drawing.Size(342, 340)
        Me.lstChords.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 359)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Long Name"
        '
        'txtLongName
        '
        Me.txtLongName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongName.Location = New System.Drawing.Point(71, 356)
        Me.txtLongName.Name = "txtLongName"
        Me.txtLongName.ReadOnly = True
        Me.txtLongName.Size = New System.Drawing.Size(277, 23)
        Me.txtLongName.TabIndex = 2
        '
        'txtShorthand
        '
        Me.txtShorthand.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShorthand.Location = New System.Drawing.Point(71, 379)
        Me.txtShorthand.Name = "txtShorthand"
        Me.txtShorthand.Size = New System.Drawing.Size(137, 23)
        Me.txtShorthand.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 382)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Shorthand"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(214, 379)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(66, 23)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        Me.cmdSave.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(282, 379)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(66, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'txtSample
        '
        Me.txtSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSample.Location = New System.Drawing.Point(71, 403)
        Me.txtSample.Name = "txtSample"
        Me.txtSample.ReadOnly = True
        Me.txtSample.Size = New System.Drawing.Size(137, 23)
        Me.txtSample.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 406)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Sample"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(69, 426)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Sample uses C as Root"
        '
        'cmdDiscardChanges
        '
        Me.cmdDiscardChanges.Location = New System.Drawing.Point(249, 464)
        Me.cmdDiscardChanges.Name = "cmdDiscardChanges"
        Me.cmdDiscardChanges.Size = New System.Drawing.Size(99, 24)
        Me.cmdDiscardChanges.TabIndex = 11
        Me.cmdDiscardChanges.Text = "Discard and Exit"
        Me.cmdDiscardChanges.UseVisualStyleBackColor = True
        '
        'cmdSaveChanges
        '
        Me.cmdSaveChanges.Enabled = False
        Me.cmdSaveChanges.Location = New System.Drawing.Point(149, 464)
        Me.cmdSaveChanges.Name = "cmdSaveChanges"
        Me.cmdSaveChanges.Size = New System.Drawing.Size(99, 24)
        Me.cmdSaveChanges.TabIndex = 10
        Me.cmdSaveChanges.Text = "Save Changes"
        Me.cmdSaveChanges.UseVisualStyleBackColor = True
        '
        'cmdRestoreAll
        '
        Me.cmdRestoreAll.Location = New System.Drawing.Point(6, 464)
        Me.cmdRestoreAll.Name = "cmdRestoreAll"
        Me.cmdRestoreAll.Size = New System.Drawing.Size(118, 24)
        Me.cmdRestoreAll.TabIndex = 12
        Me.cmdRestoreAll.Text = "Restore All Defaults"
        Me.cmdRestoreAll.UseVisualStyleBackColor = True
        '
        'frmChordDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 496)
        Me.Controls.Add(Me.cmdRestoreAll)
        Me.Controls.Add(Me.cmdDiscardChanges)
        Me.Controls.Add(Me.cmdSaveChanges)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSample)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtShorthand)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLongName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstChords)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(360, 520)
        Me.MinimumSize = New System.Drawing.Size(360, 520)
        Me.Name = "frmChordDef"
        Me.Text = "Chord Definition Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstChords As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLongName As System.Windows.Forms.TextBox
    Friend WithEvents txtShorthand As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtSample As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdDiscardChanges As System.Windows.Forms.Button
    Friend WithEvents cmdSaveChanges As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreAll As System.Windows.Forms.Button
End Class
