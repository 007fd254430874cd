''' <summary>
''' A settings dialog that edits a private copy of a configuration object. Setting Cfg clones the
''' given config and refreshes the labels and checkbox, and reading Cfg returns another clone, so
''' the caller's object only changes when it reads Cfg back. MainCfg stays Nothing until Cfg is set,
''' so Cfg must be assigned before SelectedJoy or any handler that writes to it. JoyNames should be
''' set before SelectedJoy, because SelectedJoy checks the value against the combo's item count. To
''' learn a key, one of four buttons records a KeyBindings slot and shows LearnInfo, and the next
''' form KeyDown writes that key into the slot.
''' </summary>
Public Class dlgSettings
    Dim MainCfg As Form1.clsCfg
    ''' <summary>
    ''' A freshly constructed config whose KeyBindings are the source for the reset-keys button.
    ''' </summary>
    Dim DefaultCfg As New Form1.clsCfg

    Public Property Cfg As Form1.clsCfg
        Get
            Return MainCfg.Clone
        End Get
        Set(ByVal value As Form1.clsCfg)
            ' The dialog edits a clone, so changes made here leave the caller's object untouched
            ' until it reads Cfg again.
            MainCfg = value.Clone
            UpdateControls()
        End Set
    End Property

    Dim JNames() As String
    Private Const UNSELECTED As Integer = -1
    ''' <summary>
    ''' Holds the KeyBindings slot waiting for a key press, or -1 when no key is being learned.
    ''' </summary>
    Dim KeyLearnTag As Integer = UNSELECTED

    Public Property JoyNames As String()
        Get
            Return JNames
        End Get
        Set(ByVal value() As String)
            JNames = value
            SetupJoylist()
        End Set
    End Property
    Public Property SelectedJoy As Integer
        Get
            Return cboJoystick.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' An index at or past the item count clears the selection; for example, with 3 names a
            ' value of 5 becomes -1.
            If value < cboJoystick.Items.Count Then
                cboJoystick.SelectedIndex = value
            Else
                cboJoystick.SelectedIndex = UNSELECTED
            End If
            ' Stores the index the combo actually accepted, so an out-of-range request saves -1 as
            ' JoyID.
            MainCfg.JoyID = cboJoystick.SelectedIndex
        End Set
    End Property

    Private Sub SetupJoylist()
        ' Clearing first keeps a repeated JoyNames assignment from duplicating entries.
        cboJoystick.Items.Clear()
        If JNames.Count > 0 Then
            For i As Integer = 0 To JNames.Count - 1
                Try
                    cboJoystick.Items.Add(JNames(i))
                Catch ex As Exception
                    Console.WriteLine("JoyList Err: {0}", ex.Message)
                End Try
            Next
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub UpdateControls()
        'UPDATE Keybindings
        Dim kc As New KeysConverter
        lblKey1.Text = kc.ConvertToString(MainCfg.KeyBindings(0))
        lblKey2.Text = kc.ConvertToString(MainCfg.KeyBindings(1))
        lblKey3.Text = kc.ConvertToString(MainCfg.KeyBindings(2))
        lblKey4.Text = kc.ConvertToString(MainCfg.KeyBindings(3))
        'DEFAULT SETTINGS JOYSTICK
        chkJoyEnabled.Checked = MainCfg.JoystickEnabled

    End Sub
    'LEARN KEY SECTION
    Private Sub dlgSettings_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key presses are ignored unless one of the learn buttons has armed a slot.
        If KeyLearnTag <> UNSELECTED Then
            'Scan/Map keycode to keybinding
            MainCfg.KeyBindings(KeyLearnTag) = e.KeyCode
            'Disable data gathering
            'KEYLEARNTAG is set to -1
            'refresh keyBindings list
            UpdateControls()
            ' Disarms learning after the binding is stored, so later key presses do not overwrite
            ' it.
            KeyLearnTag = UNSELECTED
            LearnInfo.Hide()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button4.Click, Button3.Click, Button2.Click
        'Info panel on top of the form
        Dim b As Button = DirectCast(sender, Button)
        ' The clicked button's Tag selects which KeyBindings slot the next key press replaces.
        KeyLearnTag = b.Tag
        LearnInfo.Show()
        LearnInfo.Focus()
        'Enable data gathering
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        'Cancel data gathering
        KeyLearnTag = UNSELECTED
        LearnInfo.Hide()
    End Sub

    Private Sub btnResetkeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetkeys.Click
        If MsgBox("Are you sure?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
            ' Copies each element into MainCfg's own array rather than sharing DefaultCfg's, so
            ' later edits cannot alter the defaults.
            For i As Integer = 0 To MainCfg.KeyBindings.Length - 1
                MainCfg.KeyBindings(i) = DefaultCfg.KeyBindings(i)
            Next
            UpdateControls()
        End If
    End Sub

    Private Sub cboJoystick_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJoystick.SelectedIndexChanged
        ' Also runs when the index changes in code, for example through SelectedJoy or when
        ' SetupJoylist clears the items.
        MainCfg.JoyID = cboJoystick.SelectedIndex
    End Sub

    Private Sub chkJoyEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJoyEnabled.CheckedChanged
        MainCfg.JoystickEnabled = chkJoyEnabled.Checked
    End Sub

End Class
