Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts each test from the saved defaults, with the main window as the program makes it, and
''' raises events on the program's controls as a user's mouse would.
''' </summary>
Module TestSupport

    Function FreshMainForm() As PririTro.frmMain
        StopWaiting()
        For Each Setting As Configuration.SettingsProperty In PririTro.My.Settings.Properties
            PririTro.My.Settings(Setting.Name) = ComponentModel.TypeDescriptor.GetConverter(Setting.PropertyType).ConvertFromInvariantString(CStr(Setting.DefaultValue))
        Next
        Try
            DeleteSetting("PririTro")
        Catch ex As ArgumentException
            ' No decoration colour stored yet.
        End Try
        For Each Saved As String In IO.Directory.GetFiles(Application.LocalUserAppDataPath)
            IO.File.Delete(Saved)
        Next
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
    ''' The answers still waiting for their window; a new test drops them.
    ''' </summary>
    Private Waiting As New List(Of EventHandler)

    Sub StopWaiting()
        For Each Handler As EventHandler In Waiting
            RemoveHandler Application.Idle, Handler
        Next
        Waiting.Clear()
    End Sub

    ''' <summary>
    ''' Calls Act with the next modal window the program opens that Matches, the one opened last,
    ''' once its loop waits for the user.
    ''' </summary>
    Sub WhenDialogOpens(ByVal Matches As Func(Of Form, Boolean), ByVal Act As Action(Of Form))
        Dim Handler As EventHandler = Nothing
        Handler = Sub()
                      Dim Dialog As Form = Nothing
                      For Each OpenForm As Form In Application.OpenForms
                          If OpenForm.Modal AndAlso OpenForm.Visible AndAlso Matches(OpenForm) Then Dialog = OpenForm
                      Next
                      If Dialog Is Nothing Then Return
                      RemoveHandler Application.Idle, Handler
                      Waiting.Remove(Handler)
                      Act(Dialog)
                  End Sub
        Waiting.Add(Handler)
        AddHandler Application.Idle, Handler
    End Sub

    Sub AnswerNextDialog(ByVal Answer As Action(Of Form))
        WhenDialogOpens(Function(Dialog) True, Answer)
    End Sub

    Function FindButton(ByVal Dialog As Form, ByVal Caption As String) As Button
        For Each Box As Control In Dialog.Controls
            If TypeOf Box Is Button AndAlso Box.Text.Replace("&", "") = Caption Then Return CType(Box, Button)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Presses the button captioned Caption on the next modal window that has one, such as a
    ''' message box's Yes.
    ''' </summary>
    Sub PressOnNextDialog(ByVal Caption As String)
        WhenDialogOpens(Function(Dialog) FindButton(Dialog, Caption) IsNot Nothing, Sub(Dialog) FindButton(Dialog, Caption).PerformClick())
    End Sub

    ''' <summary>
    ''' Answers the next file dialog: types FileNames into its name box and presses Open.
    ''' </summary>
    Sub AnswerFileDialog(ByVal FileNames As String)
        AnswerNextDialog(Sub(Dialog)
                             For Each Box As Control In Dialog.Controls
                                 If TypeOf Box Is ComboBox AndAlso CType(Box, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then Box.Text = FileNames
                             Next
                             FindButton(Dialog, "Open").PerformClick()
                         End Sub)
    End Sub

End Module
