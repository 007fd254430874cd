' Implements a dialog for editing a list of note scales, each with a name, eight notes, a MIDI
' instrument and a note duration. The Scales setter fills ScaleListCopy with a Clone of each
' scale, and the caller reads the edited list back through the same property. Choosing an entry in
' lstScales sets SelectedScale and loads that scale into the editors. The editors' change handlers
' then write straight into ScaleListCopy(SelectedScale). SelectedScale is the link between the
' list box, the editors and the stored list, and every writer checks it against the list bounds
' before use.
Imports System.IO

Public Class dlgScales

    ''' <summary>
    ''' Working list that every editor and file command changes; list box positions match its
    ''' indices one for one.
    ''' </summary>
    Public ScaleListCopy As New List(Of Form1.scaleCfg)
    ''' <summary>
    ''' Index of the scale the editors show, or -1 when nothing is selected.
    ''' </summary>
    Public SelectedScale As Integer = -1

    ''' <summary>
    ''' Folder of the last file opened or saved, offered as the starting folder for the next file
    ''' dialog.
    ''' </summary>
    Private strActUserPath As String
    Private strActFileOpened As String


    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub


    Property Scales() As List(Of Form1.scaleCfg)
        Get
            Return Me.ScaleListCopy
        End Get
        Set(ByVal value As List(Of Form1.scaleCfg))

            ' Adds the Clone of each element rather than the caller's objects themselves, then
            ' rebuilds the list box so its positions match the new indices.
            Me.ScaleListCopy.Clear()
            For i As Integer = 0 To value.Count - 1
                Me.ScaleListCopy.Add(value(i).Clone)
            Next
            FillScaleList()

        End Set
    End Property

    Private Sub FillScaleList()

        Me.lstScales.Items.Clear()

        For i As Integer = 0 To Me.ScaleListCopy.Count - 1
            Me.lstScales.Items.Add(Me.ScaleListCopy(i).Name)
        Next

    End Sub

    ''' <summary>
    ''' StoreSettings writes every editor value into the selected scale once more before the dialog
    ''' closes with OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Call StoreSettings(SelectedScale)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click


        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Combo box position i holds General MIDI entry i, so SelectedIndex is stored directly as the
    ''' instrument number; the format "000 - " turns 5 into "005 - ".
    ''' </summary>
    Private Sub dlgScales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        For i As Integer = 0 To UBound(MIDIStructs.GMNames)
            Me.cbInstrument.Items.Add(i.ToString("000 - ") & MIDIStructs.GMNames(i))
        Next

    End Sub

    ''' <summary>
    ''' Duplicates the selected scale, or adds a default scale when nothing is selected. Selecting
    ''' the new entry loads it into the editors first, and StoreSettings then writes those same
    ''' values back, normalising its notes to eight entries.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click

        If lstScales.SelectedIndex > -1 Then
            ScaleListCopy.Add(ScaleListCopy(lstScales.SelectedIndex).Clone)
        Else
            ScaleListCopy.Add(New Form1.scaleCfg)
        End If
        lstScales.Items.Add(ScaleListCopy(ScaleListCopy.Count - 1).Name)

        lstScales.SelectedIndex = ScaleListCopy.Count - 1

        Call StoreSettings(ScaleListCopy.Count - 1)

    End Sub

    ''' <summary>
    ''' Normalises typed note names so flats become their sharp equivalents. For example, "db eb g"
    ''' becomes "Db Eb G" after proper-casing and then "C# D# G". Only these five flats are mapped.
    ''' </summary>
    Private Function PrepareNoteStr(ByVal strText As String)


        Dim strNotes(,) As String = New String(,) {{"Db", "C#"}, {"Eb", "D#"}, {"Gb", "F#"}, {"Ab", "G#"}, {"Bb", "A#"}}

        ' Proper case capitalises the first letter of each word, so lower-case names match the
        ' "Db"-style keys below.
        strText = StrConv(strText, VbStrConv.ProperCase)

        For i As Integer = 0 To UBound(strNotes)
            strText = strText.Replace(strNotes(i, 0), strNotes(i, 1))
        Next

        PrepareNoteStr = strText

    End Function

    ''' <summary>
    ''' Asks for confirmation, clears the editors, removes the selected scale and rebuilds the list.
    ''' </summary>
    Private Sub btnDelScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelScale.Click

        If ScaleListCopy.Count = 0 Then SelectedScale = -1
        If Me.SelectedScale <> -1 Then
            If MsgBox("Are you sure?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then

                Me.txtName.Text = ""
                Me.txtNotes.Text = ""
                Me.cbInstrument.SelectedIndex = 0
                Me.numDuration.Value = 500

                ScaleListCopy.RemoveAt(SelectedScale)

                FillScaleList()

                ' When SelectedScale is above zero and scales remain, it steps back one index so
                ' that the neighbour before the removed scale gets selected.
                If SelectedScale > 0 And ScaleListCopy.Count > 0 Then SelectedScale -= 1

                If lstScales.Items.Count > 0 Then
                    lstScales.SelectedIndex = SelectedScale
                Else
                    SelectedScale = -1
                End If

            End If
        End If
    End Sub

    Private Sub txtNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.GotFocus
        txtNotes.SelectAll()
    End Sub

    Private Sub txtNotes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.DoubleClick
        txtNotes.SelectAll()
    End Sub

    ''' <summary>
    ''' Writes every editor value into the scale at the given index. Nothing is written while the
    ''' notes box is empty or the index lies outside the list.
    ''' </summary>
    Private Sub StoreSettings(ByVal SelectedScale As Integer)
        If txtNotes.Text.Length = 0 Then Exit Sub
        If SelectedScale < 0 Or SelectedScale > ScaleListCopy.Count - 1 Then Exit Sub

        With ScaleListCopy(SelectedScale)
            .Notes = Form1.ScaleStrToNotes(PrepareNoteStr(txtNotes.Text), Form1.ScalConvM.ByNames)
            ' Both ReDim lines leave exactly eight notes (indices 0 to 7). Five parsed notes
            ' (UBound 4) gain three default entries, and ten notes are cut to the first eight.
            If UBound(.Notes) < 7 Then ReDim Preserve .Notes(7)
            If UBound(.Notes) > 7 Then ReDim Preserve .Notes(7)
            .Name = Me.txtName.Text
            .Instrument = Me.cbInstrument.SelectedIndex
            .NoteDuration = Me.numDuration.Value
        End With
    End Sub

    ''' <summary>
    ''' Applies note edits live to the selected scale, with the same parsing and eight-note sizing
    ''' as StoreSettings.
    ''' </summary>
    Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        If SelectedScale < 0 Or SelectedScale > ScaleListCopy.Count - 1 Then Exit Sub
        If Me.txtNotes.Text.Length = 0 Then Exit Sub


        With ScaleListCopy(SelectedScale)
            .Notes = Form1.ScaleStrToNotes(PrepareNoteStr(txtNotes.Text), Form1.ScalConvM.ByNames)
            If UBound(.Notes) < 7 Then ReDim Preserve .Notes(7)
            If UBound(.Notes) > 7 Then ReDim Preserve .Notes(7)
        End With
    End Sub

    Private Sub cbInstrument_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInstrument.SelectedIndexChanged
        If SelectedScale < 0 Or SelectedScale > ScaleListCopy.Count - 1 Then Exit Sub
        ScaleListCopy(SelectedScale).Instrument = Me.cbInstrument.SelectedIndex
    End Sub

    Private Sub numDuration_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDuration.ValueChanged
        If SelectedScale < 0 Or SelectedScale > ScaleListCopy.Count - 1 Then Exit Sub
        ScaleListCopy(SelectedScale).NoteDuration = Me.numDuration.Value
    End Sub

    ''' <summary>
    ''' The name is stored only while notes are present. The list box entry is renamed separately,
    ''' in txtName_LostFocus.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

        If txtNotes.Text.Length = 0 Then Exit Sub
        If SelectedScale < 0 Or SelectedScale > ScaleListCopy.Count - 1 Then Exit Sub

        ScaleListCopy(SelectedScale).Name = Me.txtName.Text
    End Sub


    Private Sub cbInstrument_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInstrument.SelectionChangeCommitted
    End Sub

    Private Sub ImportScaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportScaleToolStripMenuItem.Click

        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Filter = "XML Config File (*.xml)|*.xml"
        openFileDialog1.FilterIndex = 0
        openFileDialog1.Multiselect = False
        openFileDialog1.CheckFileExists = True


        If Directory.Exists(strActUserPath) Then
            openFileDialog1.InitialDirectory = strActUserPath
        End If

        If openFileDialog1.ShowDialog() = DialogResult.OK Then

            strActUserPath = Path.GetDirectoryName(openFileDialog1.FileName)
            strActFileOpened = Path.GetFileName(openFileDialog1.FileName)

            Dim Cfg As New Form1.clsCfg

            Form1.ReadCfg(Cfg, openFileDialog1.FileName)

            Me.ScaleListCopy.Add(New Form1.scaleCfg)

            ' Pads the imported notes to at least index 7, so the copy loop below has values to
            ' read up to that index.
            If UBound(Cfg.Notes) < 7 Then ReDim Preserve Cfg.Notes(7)

            With Me.ScaleListCopy(Me.ScaleListCopy.Count - 1)
                ' The loop is bounded by the new scale's own Notes array, not by Cfg.Notes.
                For i As Integer = 0 To UBound(.Notes)
                    .Notes(i) = Cfg.Notes(i)
                Next
                .NoteDuration = Cfg.NoteDuration
                .Instrument = Cfg.Instrument
                .Name = "User Scale"
            End With

            FillScaleList()

            ' Selecting the imported scale loads it into the editors.
            Me.lstScales.SelectedIndex = Me.ScaleListCopy.Count - 1

        End If

    End Sub

    ''' <summary>
    ''' Loads the chosen scale into the editors, or resets them to blanks, instrument 0 and 500 when
    ''' the selection is cleared. Setting these controls raises their change handlers, which write
    ''' the same values back into the scale.
    ''' </summary>
    Private Sub lstScales_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstScales.SelectedIndexChanged

        SelectedScale = lstScales.SelectedIndex

        If SelectedScale <> -1 Then
            Me.txtName.Text = ScaleListCopy(SelectedScale).Name

            Me.txtNotes.Text = Form1.NotesToScaleStr(ScaleListCopy(SelectedScale).Notes, Form1.ScalConvM.ByNames)
            Me.cbInstrument.SelectedIndex = ScaleListCopy(SelectedScale).Instrument
            Me.numDuration.Value = ScaleListCopy(SelectedScale).NoteDuration
        Else

            Me.txtName.Text = ""
            Me.txtNotes.Text = ""
            Me.cbInstrument.SelectedIndex = 0
            Me.numDuration.Value = 500

        End If


    End Sub

    ''' <summary>
    ''' Copies the edited name into the list box entry once the name box loses focus.
    ''' </summary>
    Private Sub txtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        If Me.SelectedScale <> -1 Then
            lstScales.Items(SelectedScale) = txtName.Text
        End If
    End Sub

    Private Sub txtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        txtName.SelectAll()
    End Sub

    Private Sub txtName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.DoubleClick
        txtName.SelectAll()
    End Sub

    ''' <summary>
    ''' Swaps two scales by using a temporary slot at index 0. After the Insert, every original
    ''' index is shifted by one. For example, swapping 2 and 3 stores the old scale 3 at the front,
    ''' copies old 2 into position 4, copies the saved one into position 3, and then removes the
    ''' front slot.
    ''' </summary>
    Private Sub SwapScales(ByVal iSrc As Integer, ByVal iDst As Integer)
        Me.ScaleListCopy.Insert(0, Me.ScaleListCopy(iDst).Clone)
        Me.ScaleListCopy(iDst + 1) = Me.ScaleListCopy(iSrc + 1).Clone
        Me.ScaleListCopy(iSrc + 1) = Me.ScaleListCopy(0).Clone
        Me.ScaleListCopy.RemoveAt(0)

    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click

        Dim iIdx As Integer = Me.lstScales.SelectedIndex

        ' Moving down is allowed unless the last entry is selected.
        If iIdx <= Me.lstScales.Items.Count - 2 Then
            Call SwapScales(iIdx, iIdx + 1)
            Call FillScaleList()
            Me.lstScales.SelectedIndex = iIdx + 1
        End If

    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click

        Dim iIdx As Integer = Me.lstScales.SelectedIndex

        ' Moving up requires a selection below the first entry.
        If iIdx >= 1 Then
            Call SwapScales(iIdx, iIdx - 1)
            Call FillScaleList()
            Me.lstScales.SelectedIndex = iIdx - 1
        End If

    End Sub

    Private Sub LoadScalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadScalesToolStripMenuItem.Click
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Filter = "Scale File (*.scales.xml;*.xml)|*.scales.xml;*.xml"
        openFileDialog1.FilterIndex = 0
        openFileDialog1.Multiselect = False
        openFileDialog1.CheckFileExists = True


        If Directory.Exists(strActUserPath) Then
            openFileDialog1.InitialDirectory = strActUserPath
        End If

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            strActUserPath = Path.GetDirectoryName(openFileDialog1.FileName)
            strActFileOpened = Path.GetFileName(openFileDialog1.FileName)

            ' Form1.ReadScaleFile receives the working list itself and the chosen file name.
            Call Form1.ReadScaleFile(Me.ScaleListCopy, openFileDialog1.FileName)

            Call Me.FillScaleList()
            ' The refilled list has no selection; the editors follow it, so that OK stores nothing
            ' into a loaded scale.
            Call lstScales_SelectedIndexChanged(sender, e)

        End If
    End Sub

    Private Sub SaveScalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveScalesToolStripMenuItem.Click
        Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog()
        SaveFileDialog1.Filter = "Scale File (*.scales.xml;*.xml)|*.scales.xml;*.xml"
        SaveFileDialog1.FilterIndex = 0
        ' RestoreDirectory keeps the process's current directory unchanged after the dialog
        ' closes.
        SaveFileDialog1.RestoreDirectory = True

        If Directory.Exists(strActUserPath) Then
            SaveFileDialog1.InitialDirectory = strActUserPath
        End If

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            strActUserPath = Path.GetDirectoryName(SaveFileDialog1.FileName)
            strActFileOpened = Path.GetFileName(SaveFileDialog1.FileName)

            ' Writes the whole working list, including unconfirmed edits, to the chosen file.
            Call Form1.WriteScaleFile(Me.ScaleListCopy, SaveFileDialog1.FileName)

        End If
    End Sub
End Class
