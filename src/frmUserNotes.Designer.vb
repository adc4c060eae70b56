<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserNotes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserNotes))
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.txtString1 = New System.Windows.Forms.TextBox()
        Me.txtString2 = New System.Windows.Forms.TextBox()
        Me.txtString3 = New System.Windows.Forms.TextBox()
        Me.txtString4 = New System.Windows.Forms.TextBox()
        Me.txtString5 = New System.Windows.Forms.TextBox()
        Me.txtString6 = New System.Windows.Forms.TextBox()
        Me.txtString7 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.ForeColor = System.Drawing.Color.Gray
        Me.chkAuto.Location = New System.Drawing.Point(12, 61)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(126, 17)
        Me.chkAuto.TabIndex = 7
        Me.chkAuto.Text = "Use Automatic Notes"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.SystemColors.Control
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInfo.ForeColor = System.Drawing.Color.Blue
        Me.txtInfo.Location = New System.Drawing.Point(2, 9)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(241, 17)
        Me.txtInfo.TabIndex = 6
        Me.txtInfo.Text = "Enter the text to show below each string:"
        Me.txtInfo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(161, 57)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(75, 23)
        Me.cmdDone.TabIndex = 5
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseVisualStyleBackColor = True
        '
        'txtString1
        '
        Me.txtString1.Location = New System.Drawing.Point(12, 31)
        Me.txtString1.Name = "txtString1"
        Me.txtString1.Size = New System.Drawing.Size(27, 20)
        Me.txtString1.TabIndex = 8
        Me.txtString1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtString2
        '
        Me.txtString2.Location = New System.Drawing.Point(45, 31)
        Me.txtString2.Name = "txtString2"
        Me.txtString2.Size = New System.Drawing.Size(27, 20)
        Me.txtString2.TabIndex = 9
        Me.txtString2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtString3
        '
        Me.txtString3.Location = New System.Drawing.Point(78, 31)
        Me.txtString3.Name = "txtString3"
        Me.txtString3.Size = New System.Drawing.Size(27, 20)
        Me.txtString3.TabIndex = 10
        Me.txtString3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtString4
        '
        Me.txtString4.Location = New System.Drawing.Point(111, 31)
        Me.txtString4.Name = "txtString4"
        Me.txtString4.Size = New System.Drawing.Size(27, 20)
        Me.txtString4.TabIndex = 11
        Me.txtString4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtString5
        '
        Me.txtString5.Location = New System.Drawing.Point(144, 31)
        Me.txtString5.Name = "txtString5"
        Me.txtString5.Size = New System.Drawing.Size(27, 20)
        Me.txtString5.TabIndex = 12
        Me.txtString5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtString6
        '
        Me.txtString6.Location = New System.Drawing.Point(177, 31)
        Me.txtString6.Name = "txtString6"
        Me.txtString6.Size = New System.Drawing.Size(27, 20)
        Me.txtString6.TabIndex = 13
        Me.txtString6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtString7
        '
        Me.txtString7.Location = New System.Drawing.Point(209, 31)
        Me.txtString7.Name = "txtString7"
        Me.txtString7.Size = New System.Drawing.Size(27, 20)
        Me.txtString7.TabIndex = 14
        Me.txtString7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmUserNotes
        '
        Me.AcceptButton = Me.cmdDone
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 84)
        Me.Controls.Add(Me.txtString7)
        Me.Controls.Add(Me.txtString6)
        Me.Controls.Add(Me.txtString5)
        Me.Controls.Add(Me.txtString4)
        Me.Controls.Add(Me.txtString3)
        Me.Controls.Add(Me.txtString2)
        Me.Controls.Add(Me.txtString1)
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.cmdDone)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUserNotes"
        Me.Text = "Custom String Notation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents txtString1 As System.Windows.Forms.TextBox
    Friend WithEvents txtString2 As System.Windows.Forms.TextBox
    Friend WithEvents txtString3 As System.Windows.Forms.TextBox
    Friend WithEvents txtString4 As System.Windows.Forms.TextBox
    Friend WithEvents txtString5 As System.Windows.Forms.TextBox
    Friend WithEvents txtString6 As System.Windows.Forms.TextBox
    Friend WithEvents txtString7 As System.Windows.Forms.TextBox
End Class
