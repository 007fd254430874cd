''' <summary>
''' Holds the General MIDI instrument names as one shared read-only array of 128 entries, where the
''' index is the program number. The program number stored in a scale's Instrument field indexes
''' this array directly. For example, Instrument 5 gives "Electric Piano 2", which the scale editor
''' shows as "005 - Electric Piano 2". ReadOnly only fixes the array reference, so code can still
''' overwrite single elements. The names come in fours per line, so an entry's index is four times
''' its line within the list plus its column.
''' </summary>
Public Module MIDIStructs

    ''' <summary>
    ''' The General MIDI instrument names; the index is the program number, 0 to 127.
    ''' </summary>
    Public ReadOnly GMNames() As String = { _
        "Acoustic Grand Piano", "Bright Acoustic Piano", "Electric Grand Piano", "Honky-tonk Piano", _
        "Electric Piano 1", "Electric Piano 2", "Harpsichord", "Clavinet", _
        "Celesta", "Glockenspiel", "Music Box", "Vibraphone", _
        "Marimba", "Xylophone", "Tubular Bells", "Dulcimer", _
        "Drawbar Organ", "Percussive Organ", "Rock Organ", "Church Organ", _
        "Reed Organ", "Accordion", "Harmonica", "Tango Accordion", _
        "Acoustic Guitar (nylon)", "Acoustic Guitar (steel)", "Electric Guitar (jazz)", "Electric Guitar (clean)", _
        "Electric Guitar (muted)", "Overdriven Guitar", "Distortion Guitar", "Guitar Harmonics", _
        "Acoustic Bass", "Electric Bass (finger)", "Electric Bass (pick)", "Fretless Bass", _
        "Slap Bass 1", "Slap Bass 2", "Synth Bass 1", "Synth Bass 2", _
        "Violin", "Viola", "Cello", "Contrabass", _
        "Tremolo Strings", "Pizzicato Strings", "Orchestral Harp", "Timpani", _
        "String Ensemble 1", "String Ensemble 2", "Synth Strings 1", "Synth Strings 2", _
        "Choir Aahs", "Voice Oohs", "Synth Voice", "Orchestra Hit", _
        "Trumpet", "Trombone", "Tuba", "Muted Trumpet", _
        "French Horn", "Brass Section", "Synth Brass 1", "Synth Brass 2", _
        "Soprano Sax", "Alto Sax", "Tenor Sax", "Baritone Sax", _
        "Oboe", "English Horn", "Bassoon", "Clarinet", _
        "Piccolo", "Flute", "Recorder", "Pan Flute", _
        "Blown Bottle", "Shakuhachi", "Whistle", "Ocarina", _
        "Lead 1 (square)", "Lead 2 (sawtooth)", "Lead 3 (calliope)", "Lead 4 (chiff)", _
        "Lead 5 (charang)", "Lead 6 (voice)", "Lead 7 (fifths)", "Lead 8 (bass + lead)", _
        "Pad 1 (new age)", "Pad 2 (warm)", "Pad 3 (polysynth)", "Pad 4 (choir)", _
        "Pad 5 (bowed)", "Pad 6 (metallic)", "Pad 7 (halo)", "Pad 8 (sweep)", _
        "FX 1 (rain)", "FX 2 (soundtrack)", "FX 3 (crystal)", "FX 4 (atmosphere)", _
        "FX 5 (brightness)", "FX 6 (goblins)", "FX 7 (echoes)", "FX 8 (sci-fi)", _
        "Sitar", "Banjo", "Shamisen", "Koto", _
        "Kalimba", "Bagpipe", "Fiddle", "Shanai", _
        "Tinkle Bell", "Agogo", "Steel Drums", "Woodblock", _
        "Taiko Drum", "Melodic Tom", "Synth Drum", "Reverse Cymbal", _
        "Guitar Fret Noise", "Breath Noise", "Seashore", "Bird Tweet", _
        "Telephone Ring", "Helicopter", "Applause", "Gunshot"}

End Module
