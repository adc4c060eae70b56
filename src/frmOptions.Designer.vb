<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cboStrings = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cboFlat = New System.Windows.Forms.ComboBox()
        Me.lblFlat = New System.Windows.Forms.Label()
        Me.cboSharp = New System.Windows.Forms.ComboBox()
        Me.lblSharp = New System.Windows.Forms.Label()
        Me.optSelectFlat = New System.Windows.Forms.RadioButton()
        Me.optSelectSharp = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboDiagramType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCustomWidth = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.cmdColor = New System.Windows.Forms.Button()
        Me.cboFrets = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboFretLegend = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboFontSmooting = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboFonts = New System.Windows.Forms.ComboBox()
        Me.txtFontTest = New System.Windows.Forms.TextBox()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.tmrFonts = New System.Windows.Forms.Timer(Me.components)
        Me.cboAlign = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboBarre = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.picChart = New System.Windows.Forms.PictureBox()
        Me.cboChordName = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboChordNotes = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkRoman = New System.Windows.Forms.CheckBox()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(297, 491)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(55, 23)
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "Save"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cboStrings
        '
        Me.cboStrings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStrings.FormattingEnabled = True
        Me.cboStrings.Items.AddRange(New Object() {"Four (4)", "Five (5)", "Six (6)", "Seven (7)"})
        Me.cboStrings.Location = New System.Drawing.Point(90, 147)
        Me.cboStrings.Name = "cboStrings"
        Me.cboStrings.Size = New System.Drawing.Size(103, 21)
        Me.cboStrings.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "# of Strings:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboFlat)
        Me.GroupBox3.Controls.Add(Me.lblFlat)
        Me.GroupBox3.Controls.Add(Me.cboSharp)
        Me.GroupBox3.Controls.Add(Me.lblSharp)
        Me.GroupBox3.Controls.Add(Me.optSelectFlat)
        Me.GroupBox3.Controls.Add(Me.optSelectSharp)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(345, 126)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Note Selection Preference"
        '
        'cboFlat
        '
        Me.cboFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlat.FormattingEnabled = True
        Me.cboFlat.Items.AddRange(New Object() {"Flat (Ab)", "Minus (A-)"})
        Me.cboFlat.Location = New System.Drawing.Point(179, 102)
        Me.cboFlat.Name = "cboFlat"
        Me.cboFlat.Size = New System.Drawing.Size(85, 21)
        Me.cboFlat.TabIndex = 19
        '
        'lblFlat
        '
        Me.lblFlat.AutoSize = True
        Me.lblFlat.Location = New System.Drawing.Point(95, 105)
        Me.lblFlat.Name = "lblFlat"
        Me.lblFlat.Size = New System.Drawing.Size(64, 13)
        Me.lblFlat.TabIndex = 18
        Me.lblFlat.Text = "Flat Symbol:"
        '
        'cboSharp
        '
        Me.cboSharp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSharp.FormattingEnabled = True
        Me.cboSharp.Items.AddRange(New Object() {"Sharp (A#)", "Plus (A+)"})
        Me.cboSharp.Location = New System.Drawing.Point(179, 78)
        Me.cboSharp.Name = "cboSharp"
        Me.cboSharp.Size = New System.Drawing.Size(85, 21)
        Me.cboSharp.TabIndex = 17
        '
        'lblSharp
        '
        Me.lblSharp.AutoSize = True
        Me.lblSharp.Location = New System.Drawing.Point(95, 81)
        Me.lblSharp.Name = "lblSharp"
        Me.lblSharp.Size = New System.Drawing.Size(75, 13)
        Me.lblSharp.TabIndex = 16
        Me.lblSharp.Text = "Sharp Symbol:"
        '
        'optSelectFlat
        '
        Me.optSelectFlat.AutoSize = True
        Me.optSelectFlat.Location = New System.Drawing.Point(26, 101)
        Me.optSelectFlat.Name = "optSelectFlat"
        Me.optSelectFlat.Size = New System.Drawing.Size(42, 17)
        Me.optSelectFlat.TabIndex = 3
        Me.optSelectFlat.Text = "Flat"
        Me.optSelectFlat.UseVisualStyleBackColor = True
        '
        'optSelectSharp
        '
        Me.optSelectSharp.AutoSize = True
        Me.optSelectSharp.Checked = True
        Me.optSelectSharp.Location = New System.Drawing.Point(26, 79)
        Me.optSelectSharp.Name = "optSelectSharp"
        Me.optSelectSharp.Size = New System.Drawing.Size(53, 17)
        Me.optSelectSharp.TabIndex = 2
        Me.optSelectSharp.TabStop = True
        Me.optSelectSharp.Text = "Sharp"
        Me.optSelectSharp.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label5.Location = New System.Drawing.Point(5, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(329, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Which do you prefer it to choose, Sharps or Flats?"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(3, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(336, 45)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "When IxneNo determines that the root note of a chord is between two Natural not" & _
            "es (for example between F and G) it must be shown as either F# or Gb."
        '
        'cboDiagramType
        '
        Me.cboDiagramType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiagramType.FormattingEnabled = True
        Me.cboDiagramType.Items.AddRange(New Object() {"Chord (Default)", "Scale"})
        Me.cboDiagramType.Location = New System.Drawing.Point(90, 242)
        Me.cboDiagramType.Name = "cboDiagramType"
        Me.cboDiagramType.Size = New System.Drawing.Size(103, 21)
        Me.cboDiagramType.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Diagram Type:"
        '
        'txtCustomWidth
        '
        Me.txtCustomWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomWidth.Location = New System.Drawing.Point(90, 316)
        Me.txtCustomWidth.Name = "txtCustomWidth"
        Me.txtCustomWidth.Size = New System.Drawing.Size(55, 21)
        Me.txtCustomWidth.TabIndex = 31
        Me.txtCustomWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 319)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Clipboard Size:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 344)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Root Note Color:"
        '
        'cmdColor
        '
        Me.cmdColor.BackColor = System.Drawing.Color.Black
        Me.cmdColor.Location = New System.Drawing.Point(90, 339)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.Size = New System.Drawing.Size(55, 23)
        Me.cmdColor.TabIndex = 36
        Me.cmdColor.UseVisualStyleBackColor = False
        '
        'cboFrets
        '
        Me.cboFrets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFrets.FormattingEnabled = True
        Me.cboFrets.Items.AddRange(New Object() {"Five (5)", "Six (6)", "Seven (7)", "Eight (8)", "Nine (9)", "Ten (10)"})
        Me.cboFrets.Location = New System.Drawing.Point(90, 171)
        Me.cboFrets.Name = "cboFrets"
        Me.cboFrets.Size = New System.Drawing.Size(103, 21)
        Me.cboFrets.TabIndex = 38
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "# of Frets"
        '
        'cboFretLegend
        '
        Me.cboFretLegend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFretLegend.FormattingEnabled = True
        Me.cboFretLegend.Items.AddRange(New Object() {"TopFret Only", "Number All Frets", "No Fret Numbers"})
        Me.cboFretLegend.Location = New System.Drawing.Point(90, 195)
        Me.cboFretLegend.Name = "cboFretLegend"
        Me.cboFretLegend.Size = New System.Drawing.Size(103, 21)
        Me.cboFretLegend.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Fret Numbers:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 369)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Font Name:"
        '
        'cboFontSmooting
        '
        Me.cboFontSmooting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontSmooting.FormattingEnabled = True
        Me.cboFontSmooting.Items.AddRange(New Object() {"AntiAlias", "AntiAliasGridFit", "ClearTypeGridFit (Default)", "SingleBitPerPixel", "SingleBitPerPixelGridFit"})
        Me.cboFontSmooting.Location = New System.Drawing.Point(90, 390)
        Me.cboFontSmooting.Name = "cboFontSmooting"
        Me.cboFontSmooting.Size = New System.Drawing.Size(181, 21)
        Me.cboFontSmooting.TabIndex = 44
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 393)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 13)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "Font Smoothing:"
        '
        'cboFonts
        '
        Me.cboFonts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFonts.Enabled = False
        Me.cboFonts.FormattingEnabled = True
        Me.cboFonts.Location = New System.Drawing.Point(90, 366)
        Me.cboFonts.Name = "cboFonts"
        Me.cboFonts.Size = New System.Drawing.Size(143, 21)
        Me.cboFonts.TabIndex = 45
        '
        'txtFontTest
        '
        Me.txtFontTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontTest.Location = New System.Drawing.Point(238, 366)
        Me.txtFontTest.Name = "txtFontTest"
        Me.txtFontTest.ReadOnly = True
        Me.txtFontTest.Size = New System.Drawing.Size(111, 21)
        Me.txtFontTest.TabIndex = 46
        Me.txtFontTest.Text = "ChordName 1234"
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(9, 383)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(74, 6)
        Me.PB1.TabIndex = 47
        Me.PB1.Visible = False
        '
        'tmrFonts
        '
        '
        'cboAlign
        '
        Me.cboAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlign.FormattingEnabled = True
        Me.cboAlign.Items.AddRange(New Object() {"Left (Default)", "Center", "Right"})
        Me.cboAlign.Location = New System.Drawing.Point(90, 414)
        Me.cboAlign.Name = "cboAlign"
        Me.cboAlign.Size = New System.Drawing.Size(181, 21)
        Me.cboAlign.TabIndex = 49
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 417)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 13)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "Chord Alignment:"
        '
        'cboBarre
        '
        Me.cboBarre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBarre.FormattingEnabled = True
        Me.cboBarre.Items.AddRange(New Object() {"Curved Line (Default)", "Straight Line"})
        Me.cboBarre.Location = New System.Drawing.Point(90, 438)
        Me.cboBarre.Name = "cboBarre"
        Me.cboBarre.Size = New System.Drawing.Size(181, 21)
        Me.cboBarre.TabIndex = 51
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 441)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Barre Line:"
        '
        'picChart
        '
        Me.picChart.BackColor = System.Drawing.Color.White
        Me.picChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picChart.Location = New System.Drawing.Point(199, 143)
        Me.picChart.Name = "picChart"
        Me.picChart.Size = New System.Drawing.Size(150, 160)
        Me.picChart.TabIndex = 52
        Me.picChart.TabStop = False
        '
        'cboChordName
        '
        Me.cboChordName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChordName.FormattingEnabled = True
        Me.cboChordName.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboChordName.Location = New System.Drawing.Point(90, 266)
        Me.cboChordName.Name = "cboChordName"
        Me.cboChordName.Size = New System.Drawing.Size(103, 21)
        Me.cboChordName.TabIndex = 54
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 260)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 27)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Calculate Chord Name:"
        '
        'cboChordNotes
        '
        Me.cboChordNotes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChordNotes.FormattingEnabled = True
        Me.cboChordNotes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboChordNotes.Location = New System.Drawing.Point(90, 290)
        Me.cboChordNotes.Name = "cboChordNotes"
        Me.cboChordNotes.Size = New System.Drawing.Size(103, 21)
        Me.cboChordNotes.TabIndex = 56
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 290)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 27)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Notes Under Chord"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(219, 306)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Demonstration Window"
        '
        'chkRoman
        '
        Me.chkRoman.AutoSize = True
        Me.chkRoman.Location = New System.Drawing.Point(9, 219)
        Me.chkRoman.Name = "chkRoman"
        Me.chkRoman.Size = New System.Drawing.Size(163, 17)
        Me.chkRoman.TabIndex = 57
        Me.chkRoman.Text = "Use Roman Numerals (III, IV)"
        Me.chkRoman.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 516)
        Me.Controls.Add(Me.chkRoman)
        Me.Controls.Add(Me.cboChordNotes)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cboChordName)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.picChart)
        Me.Controls.Add(Me.cboBarre)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboAlign)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.txtFontTest)
        Me.Controls.Add(Me.cboFonts)
        Me.Controls.Add(Me.cboFontSmooting)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboFretLegend)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboFrets)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdColor)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCustomWidth)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboDiagramType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cboStrings)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOptions"
        Me.Text = "IxneNo Options"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cboStrings As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optSelectFlat As System.Windows.Forms.RadioButton
    Friend WithEvents optSelectSharp As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDiagramType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCustomWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cmdColor As System.Windows.Forms.Button
    Friend WithEvents cboFrets As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboFretLegend As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboFontSmooting As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboFonts As System.Windows.Forms.ComboBox
    Friend WithEvents txtFontTest As System.Windows.Forms.TextBox
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrFonts As System.Windows.Forms.Timer
    Friend WithEvents cboAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboBarre As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents picChart As System.Windows.Forms.PictureBox
    Friend WithEvents cboFlat As System.Windows.Forms.ComboBox
    Friend WithEvents lblFlat As System.Windows.Forms.Label
    Friend WithEvents cboSharp As System.Windows.Forms.ComboBox
    Friend WithEvents lblSharp As System.Windows.Forms.Label
    Friend WithEvents cboChordName As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboChordNotes As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkRoman As System.Windows.Forms.CheckBox
End Class
