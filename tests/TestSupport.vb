Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts each test from the saved defaults, with the main window as the program makes it, and
''' raises events on the program's controls as a user's mouse would.
''' </summary>
Module TestSupport

    Function FreshMainForm() As PririTro.frmMain
        PririTro.My.Settings.Reset()
        Try
            DeleteSetting("PririTro")
        Catch ex As ArgumentException
            ' No decoration colour stored yet.
        End Try
        PririTro.My.Forms.frmMain = Nothing
        Dim Main As PririTro.frmMain = PririTro.My.Forms.frmMain
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Function NewTempFolder() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Sub ClickOn(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    Sub MouseDownOn(ByVal Target As Control, ByVal Button As MouseButtons, ByVal X As Integer, ByVal Y As Integer)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {New MouseEventArgs(Button, 1, X, Y, 0)})
    End Sub

    ''' <summary>
    ''' Clicks a position on the default 264 x 304 chart of six strings and five frets: strings
    ''' 36 px apart from x = 51, the top line at y = 62, frets 37 px high; fret 0 is the open string.
    ''' </summary>
    Sub ClickFret(ByVal Main As PririTro.frmMain, ByVal StringNo As Integer, ByVal FretNo As Integer, Optional ByVal Button As MouseButtons = MouseButtons.Left)
        Dim Y As Integer
        If FretNo = 0 Then Y = 53 Else Y = 44 + 37 * FretNo
        MouseDownOn(Main.picChart, Button, 51 + 36 * (StringNo - 1), Y)
    End Sub

    ''' <summary>
    ''' Runs Answer on the next modal window the program opens: a timer ticks inside its loop.
    ''' </summary>
    Sub AnswerNextDialog(ByVal Answer As Action(Of Form))
        Dim Ticker As New Timer
        Ticker.Interval = 50
        AddHandler Ticker.Tick, Sub()
                                    For Each Dialog As Form In Application.OpenForms
                                        If Dialog.Modal AndAlso Dialog.Visible Then
                                            Ticker.Stop()
                                            Ticker.Dispose()
                                            Answer(Dialog)
                                            Exit For
                                        End If
                                    Next
                                End Sub
        Ticker.Start()
    End Sub

    ''' <summary>
    ''' Answers the next file dialog: types FileNames into its name box and presses Open.
    ''' </summary>
    Sub AnswerFileDialog(ByVal FileNames As String)
        AnswerNextDialog(Sub(Dialog)
                             For Each Box As Control In Dialog.Controls
                                 If TypeOf Box Is ComboBox AndAlso CType(Box, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then Box.Text = FileNames
                             Next
                             For Each Box As Control In Dialog.Controls
                                 If TypeOf Box Is Button AndAlso Box.Text = "Open" Then CType(Box, Button).PerformClick()
                             Next
                         End Sub)
    End Sub

End Module
