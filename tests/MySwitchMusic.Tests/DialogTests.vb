' What a user does: Form1 opens each dialog from its menu, and the dialog is worked
' while it is shown modally.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs against a fresh instance, so the constructor rebuilds the temp folder and Form1.
''' Tests run one after another because of the assembly attribute, and that matters here:
''' Form1.CfgFile is shared, and the modal loops all run on the one UI thread.
''' </summary>
Public Class DialogTests
    Implements IDisposable

    ' One folder that stays: Mono's file dialog opens in the folder it last used, and shows an
    ' error when that folder is gone.
    Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath, "MySwitchMusic.Tests")
    ''' <summary>
    ''' This is the Form1 under test. The key test replaces it to act out a restart of the program.
    ''' </summary>
    Private Main As Form1

    ''' <summary>
    ''' The folder is emptied first, so no Settings.xml left by an earlier test reaches Form1_Load.
    ''' CfgFile must point there before the form is created and shown, because Load reads that path.
    ''' </summary>
    Sub New()
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
        Directory.CreateDirectory(Dir)
        Form1.CfgFile = Path.Combine(Dir, "Settings.xml")
        Main = StartForm1()
    End Sub

    ''' <summary>
    ''' Only the form is disposed. The folder stays for the file dialog, as noted above.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
    End Sub

    ''' <summary>
    ''' Show raises Load, which reads CfgFile if it exists. Calling this after the settings file has
    ''' been written therefore acts like starting the program again.
    ''' </summary>
    Private Shared Function StartForm1() As Form1
        StartForm1 = New Form1
        StartForm1.Show()
    End Function

    ''' <summary>
    ''' Builds a scale from note names using Form1's own conversion, with the instrument defaulting
    ''' to 0.
    ''' </summary>
    Private Shared Function Scale(ByVal Name As String, ByVal Notes As String, Optional ByVal Instrument As Integer = 0) As Form1.scaleCfg
        Scale = New Form1.scaleCfg With {.Name = Name, .Instrument = Instrument}
        Scale.Notes = Form1.ScaleStrToNotes(Notes, Form1.ScalConvM.ByNames)
        ' The notes are padded with zeros to the eight slots a scaleCfg holds, or cut to eight if
        ' there are more. For example, "C D E" becomes {60, 62, 64, 0, 0, 0, 0, 0}.
        ReDim Preserve Scale.Notes(7)
    End Function

    ''' <summary>
    ''' Calls open, which shows a form modally, and runs act on that form once it is shown. An
    ''' exception in act closes the form and fails the test; one in an event handler fails it too.
    ''' </summary>
    Private Shared Sub OnNextForm(ByVal open As Action, ByVal act As Action(Of Form))
        ' This counts the forms open before open() runs, so the timer can tell when a new one has
        ' appeared.
        Dim known As Integer = Application.OpenForms.Count
        Dim ran As Boolean = False
        Dim failure As Exception = Nothing
        ' A Forms timer ticks on the UI thread through the message loop. That includes the modal
        ' loop that open() enters, so act runs while ShowDialog is still blocking.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 If Application.OpenForms.Count <= known Then Exit Sub
                                 ' The most recently opened form is taken as the one that open()
                                 ' showed. It is used only once it is visible, so its controls
                                 ' exist.
                                 Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                 If Not f.Visible Then Exit Sub
                                 ' The timer stops before act runs because act may open nested
                                 ' modal forms, for example through Answer or ChooseFile. Further
                                 ' ticks would otherwise run act again on those forms.
                                 tmr.Stop()
                                 ran = True
                                 Try
                                     act(f)
                                 Catch ex As Exception
                                     failure = ex
                                     ' Closing the form ends its modal loop, so open() returns and
                                     ' the test fails instead of hanging.
                                     f.Close()
                                 End Try
                             End Sub
        ' Exceptions thrown in event handlers during the modal loop are raised through
        ' Application.ThreadException, not out of open(). They are caught here, and the last one
        ' wins.
        Dim onThreadException As Threading.ThreadExceptionEventHandler = Sub(s, e) failure = e.Exception
        AddHandler Application.ThreadException, onThreadException
        tmr.Start()
        ' This blocks until the modal form closes, so every line below runs after act has
        ' finished.
        open()
        tmr.Dispose()
        RemoveHandler Application.ThreadException, onThreadException
        If failure IsNot Nothing Then Throw New Exception("in the modal form", failure)
        ' This fails when open() returned without a new visible form ever appearing.
        Assert.True(ran, "no form was shown")
    End Sub

    Private Sub Editor(ByVal act As Action(Of dlgScales))
        ' The form is converted to dlgScales implicitly. If another kind of form appears, the cast
        ' exception lands in OnNextForm's catch and fails the test.
        OnNextForm(AddressOf Main.ScalesToolStripMenuItem.PerformClick, Sub(f) act(f))
    End Sub

    Private Sub Settings(ByVal act As Action(Of dlgSettings))
        OnNextForm(AddressOf Main.SettingsToolStripMenuItem.PerformClick, Sub(f) act(f))
    End Sub

    Private Shared Sub Answer(ByVal open As Action, ByVal Reply As String)
        ' Clicks the button whose caption is Reply, as on a Yes/No message box. If no button
        ' matches, First throws, which closes the box and fails the test.
        OnNextForm(open, Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = Reply).PerformClick())
    End Sub

    Private Shared Sub ChooseFile(ByVal open As Action, ByVal FileName As String)
        OnNextForm(open, Sub(f)
                             ' The file dialog takes the name typed into its editable combo box.
                             ' Then whichever of Open or Save the dialog carries is clicked.
                             f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                             f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                         End Sub)
    End Sub

    ''' <summary>
    ''' A key pressed while the form has focus; Xvfb runs no window manager, so no window is active
    ''' for SendKeys.
    ''' </summary>
    Private Shared Sub Press(ByVal f As Form, ByVal Key As Keys)
        ' OnKeyDown is protected, so it is reached through reflection. This raises the form's
        ' KeyDown handlers as a real key press would.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Key)})
    End Sub

    <Fact>
    Sub Start_MainWindowKeepsEditorResultOnOkAndDropsItOnCancel()
        Editor(Sub(d)
                   d.lstScales.SelectedIndex = 0
                   d.txtNotes.Text = "D E"
                   d.btnAddNew.PerformClick()
                   ' Cancel after adding and editing must leave Form1's list untouched. It still
                   ' holds the one default C major scale.
                   d.Cancel_Button.PerformClick()
               End Sub)
        Assert.Equal(1, Main.ScaleList.Count)
        Assert.Equal("C D E F G A B C", Form1.NotesToScaleStr(Main.ScaleList(0).Notes, Form1.ScalConvM.ByNames))

        Editor(Sub(d)
                   d.lstScales.SelectedIndex = 0
                   d.txtNotes.Text = "D E"
                   d.OK_Button.PerformClick()
               End Sub)
        ' With OK, "D E" is stored as 62 and 64, padded to eight slots with zeros.
        Assert.Equal({62, 64, 0, 0, 0, 0, 0, 0}, Main.ScaleList(0).Notes)
    End Sub

    <Fact>
    Sub Browse_SelectingAScaleFillsTheEditors()
        ' Blues traces as C 60, D# 63, F 65, F# 66, G 67, A# 70, then C 72, because 60 is not
        ' above 70. That is seven notes and one empty slot.
        Main.ScaleList = New List(Of Form1.scaleCfg) From {Scale("Major", "C D E"), Scale("Blues", "C D# F F# G A# C", 5)}
        Main.ScaleList(1).NoteDuration = 250
        Editor(Sub(d)
                   Assert.Equal({"Major", "Blues"}, d.lstScales.Items.Cast(Of String))
                   d.lstScales.SelectedIndex = 1
                   Assert.Equal("Blues", d.txtName.Text)
                   Assert.Equal("C D# F F# G A# C", d.txtNotes.Text)
                   ' Instrument 5 is shown as a zero-padded number plus its General MIDI name.
                   Assert.Equal("005 - Electric Piano 2", d.cbInstrument.Text)
                   Assert.Equal(250D, d.numDuration.Value)
                   d.Cancel_Button.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Sub AddScale_DuplicatesTheSelectionOrAddsADefault()
        Main.ScaleList(0) = Scale("Blues", "C D# F", 5)
        Editor(Sub(d)
                   d.lstScales.SelectedIndex = 0
                   d.btnAddNew.PerformClick()
                   ' Adding with a scale selected inserts a copy and selects it at index 1.
                   Assert.Equal(1, d.lstScales.SelectedIndex)
                   ' With nothing selected, adding gives a default scaleCfg: "New Scale", C major,
                   ' 500 ms.
                   d.lstScales.SelectedIndex = -1
                   d.btnAddNew.PerformClick()
                   d.OK_Button.PerformClick()
               End Sub)
        Assert.Equal({"Blues", "Blues", "New Scale"}, Main.ScaleList.Select(Function(s) s.Name))
        Assert.Equal(Main.ScaleList(0).Notes, Main.ScaleList(1).Notes)
        Assert.Equal(5, Main.ScaleList(1).Instrument)
        Assert.Equal("C D E F G A B C", Form1.NotesToScaleStr(Main.ScaleList(2).Notes, Form1.ScalConvM.ByNames))
        Assert.Equal(500, Main.ScaleList(2).NoteDuration)
    End Sub

    <Fact>
    Sub Edit_StoresNotesNameInstrumentAndDuration()
        Editor(Sub(d)
                   d.lstScales.SelectedIndex = 0
                   ' Focus moves out of the name box before the notes are set. By then the list
                   ' already shows the new name.
                   d.txtName.Focus()
                   d.txtName.Text = "Chromatic"
                   d.txtNotes.Focus()
                   Assert.Equal("Chromatic", d.lstScales.Items(0))
                   ' Lowercase and flat names are expected to be stored as 60, 61 and 63.
                   d.txtNotes.Text = "c db eb"
                   d.cbInstrument.SelectedIndex = 7
                   d.numDuration.Value = 300
                   d.OK_Button.PerformClick()
               End Sub)
        With Main.ScaleList(0)
            Assert.Equal("Chromatic", .Name)
            Assert.Equal({60, 61, 63, 0, 0, 0, 0, 0}, .Notes)
            Assert.Equal(7, .Instrument)
            Assert.Equal(300, .NoteDuration)
        End With
    End Sub

    <Fact>
    Sub Delete_RemovesTheScaleOnlyAfterYes()
        Main.ScaleList = New List(Of Form1.scaleCfg) From {Scale("A", "A"), Scale("B", "B")}
        Editor(Sub(d)
                   d.lstScales.SelectedIndex = 1
                   ' Answering No keeps both scales.
                   Answer(AddressOf d.btnDelScale.PerformClick, "No")
                   Assert.Equal(2, d.lstScales.Items.Count)
                   Answer(AddressOf d.btnDelScale.PerformClick, "Yes")
                   ' After the last entry is deleted, the selection moves to index 0.
                   Assert.Equal(0, d.lstScales.SelectedIndex)
                   Assert.Equal({"A"}, d.lstScales.Items.Cast(Of String))
                   ' Deleting the only scale left must give Form1 an empty list on OK.
                   Answer(AddressOf d.btnDelScale.PerformClick, "Yes")
                   d.txtName.Focus()
                   d.txtNotes.Focus()
                   d.OK_Button.PerformClick()
               End Sub)
        Assert.Empty(Main.ScaleList)
    End Sub

    <Fact>
    Sub Move_UpAndDownSwapsWithTheNeighbourButNotPastTheEnds()
        Main.ScaleList = New List(Of Form1.scaleCfg) From {Scale("A", "A"), Scale("B", "B"), Scale("C", "C")}
        Editor(Sub(d)
                   ' Up at the top does nothing, and Down then gives B A C with A selected at
                   ' index 1. Down at the bottom does nothing, and Up then swaps C with A, giving
                   ' B C A.
                   d.lstScales.SelectedIndex = 0
                   d.btnMoveUp.PerformClick()
                   d.btnMoveDown.PerformClick()
                   Assert.Equal(1, d.lstScales.SelectedIndex)
                   d.lstScales.SelectedIndex = 2
                   d.btnMoveDown.PerformClick()
                   d.btnMoveUp.PerformClick()
                   Assert.Equal({"B", "C", "A"}, d.lstScales.Items.Cast(Of String))
                   d.OK_Button.PerformClick()
               End Sub)
        Assert.Equal({"B", "C", "A"}, Main.ScaleList.Select(Function(s) s.Name))
        ' The notes move together with the name.
        Assert.Equal("A", Form1.NotesToScaleStr(Main.ScaleList(2).Notes, Form1.ScalConvM.ByNames))
    End Sub

    <Fact>
    Sub SaveAndLoad_LoadReplacesTheListWithTheFilesScales()
        Dim FileName As String = Path.Combine(Dir, "my.scales.xml")
        Main.ScaleList = New List(Of Form1.scaleCfg) From {Scale("A", "A B", 9), Scale("B", "B")}
        Editor(Sub(d)
                   d.lstScales.SelectedIndex = 1
                   ' Two scales are saved. The added copy makes three, and loading brings the list
                   ' back to the two in the file.
                   ChooseFile(AddressOf d.SaveScalesToolStripMenuItem.PerformClick, FileName)
                   d.btnAddNew.PerformClick()
                   ChooseFile(AddressOf d.LoadScalesToolStripMenuItem.PerformClick, FileName)
                   d.txtName.Focus()
                   d.txtNotes.Focus()
                   d.lstScales.SelectedIndex = 1
                   ' An unsaved rename is also thrown away by the second load.
                   d.txtName.Text = "edited"
                   ChooseFile(AddressOf d.LoadScalesToolStripMenuItem.PerformClick, FileName)
                   Assert.Equal({"A", "B"}, d.lstScales.Items.Cast(Of String))
                   d.OK_Button.PerformClick()
               End Sub)
        Assert.Equal({"A", "B"}, Main.ScaleList.Select(Function(s) s.Name))
        ' "A B" is stored as 69 and 71, padded to eight slots.
        Assert.Equal({69, 71, 0, 0, 0, 0, 0, 0}, Main.ScaleList(0).Notes)
        Assert.Equal(9, Main.ScaleList(0).Instrument)
    End Sub

    <Fact>
    Sub Import_AddsTheSettingsFilesScaleAsUserScale()
        ' The settings file holds a three-note scale. Each import appends it as "User Scale" with
        ' its notes padded to eight slots, along with its instrument and duration.
        Dim Cfg As New Form1.clsCfg With {.Instrument = 40, .NoteDuration = 700}
        Cfg.Notes = {62, 64, 66}
        Form1.WriteCfg(Cfg, Form1.CfgFile)
        Editor(Sub(d)
                   ChooseFile(AddressOf d.ImportScaleToolStripMenuItem.PerformClick, Form1.CfgFile)
                   ChooseFile(AddressOf d.ImportScaleToolStripMenuItem.PerformClick, Form1.CfgFile)
                   ' Two imports follow the default scale, and the selection sits on the last one,
                   ' at index 2.
                   Assert.Equal(2, d.lstScales.SelectedIndex)
                   d.OK_Button.PerformClick()
               End Sub)
        Assert.Equal({"New Scale", "User Scale", "User Scale"}, Main.ScaleList.Select(Function(s) s.Name))
        Assert.Equal({62, 64, 66, 0, 0, 0, 0, 0}, Main.ScaleList(2).Notes)
        Assert.Equal(40, Main.ScaleList(2).Instrument)
        Assert.Equal(700, Main.ScaleList(2).NoteDuration)
    End Sub

    <Fact>
    Sub Keys_AreLearnedResetAndKeptInTheSettingsFile()
        Settings(Sub(d)
                     ' Button1 learns the first binding, Next Note. The label shows F5 at once,
                     ' but Cancel discards it, so Right stays.
                     d.Button1.PerformClick()
                     Press(d, Keys.F5)
                     Assert.Equal("F5", d.lblKey1.Text)
                     d.Cancel_Button.PerformClick()
                 End Sub)
        Assert.Equal(Keys.Right, Main.Cfg.KeyBindings(0))

        Settings(Sub(d)
                     d.Button1.PerformClick()
                     Press(d, Keys.F5)
                     ' Button2 starts learning the second binding and shows LearnInfo. BtnCancel
                     ' stops learning, so the F6 pressed afterwards changes nothing and slot 1
                     ' stays Left.
                     d.Button2.PerformClick()
                     Assert.True(d.LearnInfo.Visible)
                     d.BtnCancel.PerformClick()
                     Assert.False(d.LearnInfo.Visible)
                     Press(d, Keys.F6)
                     d.OK_Button.PerformClick()
                 End Sub)
        Assert.Equal({Keys.F5, Keys.Left}, Main.Cfg.KeyBindings.Take(2).ToArray)

        ' A new Form1 reads the settings file that OK wrote, so F5 survives the restart.
        Main.Dispose()
        Main = StartForm1()
        Assert.Equal(Keys.F5, Main.Cfg.KeyBindings(0))
        Settings(Sub(d)
                     Assert.Equal("F5", d.lblKey1.Text)
                     ' Reset asks first. After Yes and OK, the bindings equal the defaults of a
                     ' fresh clsCfg.
                     Answer(AddressOf d.btnResetkeys.PerformClick, "Yes")
                     d.OK_Button.PerformClick()
                 End Sub)
        Assert.Equal(New Form1.clsCfg().KeyBindings, Main.Cfg.KeyBindings)
    End Sub

    <Fact>
    Sub Joystick_ChoiceComesBackInTheSettings()
        Settings(Sub(d)
                     ' The joystick list comes from JoystickDriver's names.
                     Assert.Equal(JoystickDriver.GetJoystickNames, d.cboJoystick.Items.Cast(Of String))
                     d.cboJoystick.SelectedIndex = 1
                     d.chkJoyEnabled.Checked = True
                     d.OK_Button.PerformClick()
                 End Sub)
        ' The selected index becomes JoyID.
        Assert.Equal(1, Main.Cfg.JoyID)
        Assert.True(Main.Cfg.JoystickEnabled)
        Settings(Sub(d)
                     ' When the dialog reopens, Form1 passes Cfg.JoyID as SelectedJoy, so the same
                     ' entry is selected again.
                     Assert.Equal(1, d.cboJoystick.SelectedIndex)
                     d.Cancel_Button.PerformClick()
                 End Sub)
    End Sub

End Class
