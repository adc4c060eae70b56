<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTuning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTuning))
        Me.lblString1 = New System.Windows.Forms.Label
        Me.lblString2 = New System.Windows.Forms.Label
        Me.lblString3 = New System.Windows.Forms.Label
        Me.lblString4 = New System.Windows.Forms.Label
        Me.lblString5 = New System.Windows.Forms.Label
        Me.lblString6 = New System.Windows.Forms.Label
        Me.lblString7 = New System.Windows.Forms.Label
        Me.trkNotes = New System.Windows.Forms.TrackBar
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picDrag = New System.Windows.Forms.PictureBox
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstTuning = New System.Windows.Forms.ListView
        Me.TuningName = New System.Windows.Forms.ColumnHeader
        Me.Notes = New System.Windows.Forms.ColumnHeader
        Me.Path = New System.Windows.Forms.ColumnHeader
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lblTInfo = New System.Windows.Forms.Label
        Me.txtTuningName = New System.Windows.Forms.TextBox
        CType(Me.trkNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picDrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblString1
        '
        Me.lblString1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblString1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblString1.Location = New System.Drawing.Point(9, 29)
        Me.lblString1.MaximumSize = New System.Drawing.Size(47, 37)
        Me.lblString1.MinimumSize = New System.Drawing.Size(47, 37)
        Me.lblString1.Name = "lblString1"
        Me.lblString1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblString1.Size = New System.Drawing.Size(47, 37)
        Me.lblString1.TabIndex = 0
        Me.lblString1.Tag = "String 1"
        Me.lblString1.Text = "F#/Gb"
        Me.lblString1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblString2
        '
        Me.lblString2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblString2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblString2.Location = New System.Drawing.Point(57, 29)
        Me.lblString2.Name = "lblString2"
        Me.lblString2.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblString2.Size = New System.Drawing.Size(47, 37)
        Me.lblString2.TabIndex = 1
        Me.lblString2.Tag = "String 1"
        Me.lblString2.Text = "F#/Gb"
        Me.lblString2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblString3
        '
        Me.lblString3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblString3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblString3.Location = New System.Drawing.Point(105, 29)
        Me.lblString3.Name = "lblString3"
        Me.lblString3.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblString3.Size = New System.Drawing.Size(47, 37)
        Me.lblString3.TabIndex = 2
        Me.lblString3.Tag = "String 1"
        Me.lblString3.Text = "F#/Gb"
        Me.lblString3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblString4
        '
        Me.lblString4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblString4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblString4.Location = New System.Drawing.Point(153, 29)
        Me.lblString4.Name = "lblString4"
        Me.lblString4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblString4.Size = New System.Drawing.Size(47, 37)
        Me.lblString4.TabIndex = 3
        Me.lblString4.Tag = "String 1"
        Me.lblString4.Text = "F#/Gb"
        Me.lblString4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblString5
        '
        Me.lblString5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblString5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblString5.Location = New System.Drawing.Point(201, 29)
        Me.lblString5.Name = "lblString5"
        Me.lblString5.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblString5.Size = New System.Drawing.Size(47, 37)
        Me.lblString5.TabIndex = 4
        Me.lblString5.Tag = "String 1"
        Me.lblString5.Text = "F#/Gb"
        Me.lblString5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblString6
        '
        Me.lblString6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblString6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblString6.Location = New System.Drawing.Point(249, 29)
        Me.lblString6.Name = "lblString6"
        Me.lblString6.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblString6.Size = New System.Drawing.Size(47, 37)
        Me.lblString6.TabIndex = 5
        Me.lblString6.Tag = "String 1"
        Me.lblString6.Text = "F#/Gb"
        Me.lblString6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblString7
        '
        Me.lblString7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblString7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblString7.Location = New System.Drawing.Point(297, 29)
        Me.lblString7.Name = "lblString7"
        Me.lblString7.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblString7.Size = New System.Drawing.Size(47, 37)
        Me.lblString7.TabIndex = 6
        Me.lblString7.Tag = "String 1"
        Me.lblString7.Text = "F#/Gb"
        Me.lblString7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'trkNotes
        '
        Me.trkNotes.LargeChange = 1
        Me.trkNotes.Location = New System.Drawing.Point(299, 69)
        Me.trkNotes.Maximum = 12
        Me.trkNotes.Minimum = 1
        Me.trkNotes.Name = "trkNotes"
        Me.trkNotes.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trkNotes.Size = New System.Drawing.Size(45, 173)
        Me.trkNotes.TabIndex = 7
        Me.trkNotes.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.trkNotes.Value = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(12, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(257, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Touch string above to select, and adjust slide to tune"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.picDrag)
        Me.Panel1.Controls.Add(Me.cmdRemove)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lstTuning)
        Me.Panel1.Location = New System.Drawing.Point(0, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(293, 429)
        Me.Panel1.TabIndex = 9
        '
        'picDrag
        '
        Me.picDrag.Image = My.Resources.Resources.Arrow
        Me.picDrag.Location = New System.Drawing.Point(15, 12)
        Me.picDrag.Name = "picDrag"
        Me.picDrag.Size = New System.Drawing.Size(41, 39)
        Me.picDrag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDrag.TabIndex = 19
        Me.picDrag.TabStop = False
        '
        'cmdRemove
        '
        Me.cmdRemove.Image = My.Resources.Resources.trashcan1
        Me.cmdRemove.Location = New System.Drawing.Point(3, 371)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(61, 55)
        Me.cmdRemove.TabIndex = 17
        Me.cmdRemove.UseVisualStyleBackColor = True
        Me.cmdRemove.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(62, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Saved Tunings"
        '
        'lstTuning
        '
        Me.lstTuning.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TuningName, Me.Notes, Me.Path})
        Me.lstTuning.GridLines = True
        Me.lstTuning.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstTuning.Location = New System.Drawing.Point(65, 19)
        Me.lstTuning.MultiSelect = False
        Me.lstTuning.Name = "lstTuning"
        Me.lstTuning.Size = New System.Drawing.Size(222, 407)
        Me.lstTuning.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstTuning.TabIndex = 13
        Me.lstTuning.UseCompatibleStateImageBehavior = False
        Me.lstTuning.View = System.Windows.Forms.View.Details
        '
        'TuningName
        '
        Me.TuningName.Text = "Tuning Name"
        Me.TuningName.Width = 100
        '
        'Notes
        '
        Me.Notes.Text = "Notes"
        Me.Notes.Width = 100
        '
        'Path
        '
        Me.Path.Text = "Path"
        Me.Path.Width = 0
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(297, 480)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(55, 34)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'lblTInfo
        '
        Me.lblTInfo.AutoSize = True
        Me.lblTInfo.Location = New System.Drawing.Point(9, 11)
        Me.lblTInfo.Name = "lblTInfo"
        Me.lblTInfo.Size = New System.Drawing.Size(74, 13)
        Me.lblTInfo.TabIndex = 12
        Me.lblTInfo.Text = "Tuning Name:"
        '
        'txtTuningName
        '
        Me.txtTuningName.Location = New System.Drawing.Point(89, 6)
        Me.txtTuningName.Name = "txtTuningName"
        Me.txtTuningName.Size = New System.Drawing.Size(201, 20)
        Me.txtTuningName.TabIndex = 14
        '
        'frmTuning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(354, 516)
        Me.Controls.Add(Me.txtTuningName)
        Me.Controls.Add(Me.lblTInfo)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.trkNotes)
        Me.Controls.Add(Me.lblString7)
        Me.Controls.Add(Me.lblString6)
        Me.Controls.Add(Me.lblString5)
        Me.Controls.Add(Me.lblString4)
        Me.Controls.Add(Me.lblString3)
        Me.Controls.Add(Me.lblString2)
        Me.Controls.Add(Me.lblString1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTuning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tuning"
        CType(Me.trkNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picDrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblString1 As System.Windows.Forms.Label
    Friend WithEvents lblString2 As System.Windows.Forms.Label
    Friend WithEvents lblString3 As System.Windows.Forms.Label
    Friend WithEvents lblString4 As System.Windows.Forms.Label
    Friend WithEvents lblString5 As System.Windows.Forms.Label
    Friend WithEvents lblString6 As System.Windows.Forms.Label
    Friend WithEvents lblString7 As System.Windows.Forms.Label
    Friend WithEvents trkNotes As System.Windows.Forms.TrackBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lblTInfo As System.Windows.Forms.Label
    Friend WithEvents lstTuning As System.Windows.Forms.ListView
    Friend WithEvents TuningName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Notes As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTuningName As System.Windows.Forms.TextBox
    Friend WithEvents Path As System.Windows.Forms.ColumnHeader
    Friend WithEvents picDrag As System.Windows.Forms.PictureBox
End Class
