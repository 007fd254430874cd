Public Class Form1

    ''' <summary>
    ''' The settings file, written when Settings closes with OK and read again at start.
    ''' </summary>
    Public Shared CfgFile As String = Path.Combine(Application.StartupPath, "Settings.xml")

    Public Cfg As New clsCfg
    Public ScaleList As New List(Of scaleCfg) From {New scaleCfg}

    Private Shared ReadOnly NoteNames() As String = {"C", "C#", "D", "D#", "E", "F", "F#", "G", "G#", "A", "A#", "B"}

    Public Enum ScalConvM
        ByNames
    End Enum

    Public Class scaleCfg
        Public Name As String = "New Scale"
        ''' <summary>MIDI note numbers in eight slots; 0 is an empty slot.</summary>
        Public Notes() As Integer = {60, 62, 64, 65, 67, 69, 71, 72}
        Public Instrument As Integer = 0
        Public NoteDuration As Integer = 500

        Public Function Clone() As scaleCfg
            Clone = DirectCast(Me.MemberwiseClone, scaleCfg)
            Clone.Notes = Me.Notes.Clone
        End Function
    End Class

    Public Class clsCfg
        ''' <summary>The scale that the settings file holds.</summary>
        Public Notes() As Integer = New scaleCfg().Notes
        Public Instrument As Integer = 0
        Public NoteDuration As Integer = 500
        ''' <summary>Next Note, Previous Note, Repeat, Step; these defaults are what Reset Keybindings restores.</summary>
        Public KeyBindings() As Keys = {Keys.Right, Keys.Left, Keys.Space, Keys.Enter}
        Public JoystickEnabled As Boolean = False
        Public JoyID As Integer = 0

        Public Function Clone() As clsCfg
            Clone = DirectCast(Me.MemberwiseClone, clsCfg)
            Clone.Notes = Me.Notes.Clone
            Clone.KeyBindings = Me.KeyBindings.Clone
        End Function
    End Class

    ''' <summary>
    ''' Note names separated by spaces to MIDI note numbers. The first note lies in the octave from
    ''' middle C (60), each further one is the next of its name above the note before, up to 127.
    ''' Words that are no note name are skipped. Example: "G A B C" becomes 67 69 71 72.
    ''' </summary>
    Public Shared Function ScaleStrToNotes(ByVal strNotes As String, ByVal Mode As ScalConvM) As Integer()
        Dim Notes As New List(Of Integer)
        Dim Prev As Integer = 59
        For Each strNote As String In strNotes.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim Note As Integer = Array.IndexOf(NoteNames, strNote)
            If Note = -1 Then Continue For
            Note += 60
            Do While Note <= Prev
                Note += 12
            Loop
            Do While Note > 127
                Note -= 12
            Loop
            Notes.Add(Note)
            Prev = Note
        Next
        Return Notes.ToArray
    End Function

    ''' <summary>
    ''' MIDI note numbers to note names separated by spaces; empty slots (0) are left out.
    ''' </summary>
    Public Shared Function NotesToScaleStr(ByVal Notes() As Integer, ByVal Mode As ScalConvM) As String
        Dim Names As New List(Of String)
        For Each Note As Integer In Notes
            If Note > 0 Then Names.Add(NoteNames(Note Mod 12))
        Next
        Return String.Join(" ", Names)
    End Function

    Public Shared Sub WriteScaleFile(ByVal Scales As List(Of scaleCfg), ByVal FileName As String)
        WriteXml(Scales, FileName)
    End Sub

    ''' <summary>
    ''' Replaces the scales in the list with those of the file.
    ''' </summary>
    Public Shared Sub ReadScaleFile(ByVal Scales As List(Of scaleCfg), ByVal FileName As String)
        Dim FileScales As List(Of scaleCfg) = ReadXml(GetType(List(Of scaleCfg)), FileName)
        Scales.Clear()
        Scales.AddRange(FileScales)
    End Sub

    Public Shared Sub WriteCfg(ByVal Cfg As clsCfg, ByVal FileName As String)
        WriteXml(Cfg, FileName)
    End Sub

    Public Shared Sub ReadCfg(ByRef Cfg As clsCfg, ByVal FileName As String)
        Cfg = ReadXml(GetType(clsCfg), FileName)
    End Sub

    Private Shared Sub WriteXml(ByVal Data As Object, ByVal FileName As String)
        Using fs As New FileStream(FileName, FileMode.Create)
            Call New XmlSerializer(Data.GetType).Serialize(fs, Data)
        End Using
    End Sub

    Private Shared Function ReadXml(ByVal DataType As Type, ByVal FileName As String) As Object
        Using fs As New FileStream(FileName, FileMode.Open)
            Return New XmlSerializer(DataType).Deserialize(fs)
        End Using
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If File.Exists(CfgFile) Then ReadCfg(Cfg, CfgFile)
    End Sub

    Private Sub ScalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScalesToolStripMenuItem.Click
        Using dlg As New dlgScales
            dlg.Scales = ScaleList
            If dlg.ShowDialog(Me) = DialogResult.OK Then ScaleList = dlg.Scales
        End Using
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Using dlg As New dlgSettings
            ' Cfg first: SelectedJoy writes into the dialog's copy of it.
            dlg.Cfg = Cfg
            dlg.JoyNames = JoystickDriver.GetJoystickNames
            dlg.SelectedJoy = Cfg.JoyID
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                Cfg = dlg.Cfg
                WriteCfg(Cfg, CfgFile)
            End If
        End Using
    End Sub

End Class
