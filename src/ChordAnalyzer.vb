''' <summary>
''' All arrays here are used from index 1 and slot 0 is never read. Each IntervalScale entry is 12
''' characters of "0" or "1", where position k is "1" if the note k-1 semitones above the root is
''' present.
''' </summary>
Public Class ChordAnalyzer

    'The purpose of this class is to accept and interpret
    'a string of notes fed to it to determine the name of a chord
    'we put all of the things that we need in it in here
    'things you would normally have to pass between functions
    'things that would normally be declared as public variables are better put in HERE
    Private IntervalScale(49) As String
    ''' <summary>
    ''' IntervalNames(n) is the suffix shown for IntervalScale(n), so the two must keep the same
    ''' index. Saved name lists rely on this order.
    ''' </summary>
    Private IntervalNames(49) As String
    ''' <summary>
    ''' Slots 1 to 12 run from A to G# in semitone steps, so the difference between two indexes is
    ''' their distance in semitones.
    ''' </summary>
    Private NoteNames(12) As String
    Private AllowableNotes(27) As String
    Private ChordRoot As String = ""
    ''' <summary>
    ''' This is a comma-terminated list in entry order, such as "C,E,G,". The first entry is taken
    ''' as the provisional root.
    ''' </summary>
    Private NoteCollection As String = ""

    Public Function GetIntervalName(ByVal mIndex As Integer) As String
        Return IntervalNames(mIndex)
    End Function

    Public Sub SetIntervalName(ByVal mIndex As Integer, ByVal mName As String)
        IntervalNames(mIndex) = mName
    End Sub

    Public ReadOnly Property ChordRootNote() As String
        Get
            Return ChordRoot
        End Get
    End Property
    'validate input
    'if valid then add it to collection
    Public Sub AddNote(ByVal NoteName As String)
        ' Matching against AllowableNotes is exact and case-sensitive, and anything else is
        ' ignored. A repeated note is appended again but counts once later.
        Dim mCount As Integer
        For mCount = 1 To 27
            If NoteName = AllowableNotes(mCount) Then
                NoteCollection = NoteCollection & NoteName & ","
                ' The remap has to happen before ChordName, because GetNoteIndex only finds
                ' spellings that are present in NoteNames. Without it a flat such as "Bb" would
                ' not be found.
                NoteRemapper(NoteName)
                Exit For
            End If
        Next
    End Sub

    'return all variables to default state
    'do not call this until after you are done with chord name
    Public Sub Clear()
        ' This restores the sharp spellings that NoteRemapper replaced, so one chord's spelling
        ' does not carry over to the next.
        Me.ResetNames()
        NoteCollection = ""
        ChordRoot = ""
    End Sub

    ''' <summary>
    ''' Returns the root name plus an IntervalNames suffix. Returns only the note name when one
    ''' distinct pitch was entered, and "" when no pattern fits. Also updates ChordRoot.
    ''' </summary>
    Public Function ChordName() As String
        'uses NoteCollection
        'returns the ChordName to the calling procedure
        Dim NoteCount As Integer
        Dim FoundIndex As Integer
        Dim InterConvert() As String
        Dim NoteIndex(6) As Integer
        Dim Intervals(12) As String
        Dim MyInterval As String
        Dim NewInterval As String
        Dim MyNoteName As String
        Dim x, y, z As Integer
        Dim RootIndex As Integer
        Dim PatternIndex As Integer
        Dim Inversion As Integer

        InterConvert = New String(6) {}
        MyInterval = ""
        MyNoteName = ""
        RootIndex = 100
        ChordName = ""

        z = Len(NoteCollection)
        x = 0
        y = InStr(x + 1, NoteCollection, ",")
        NoteCount = 1
        ' At least one note must have been added, because the body runs once before the test. At
        ' most six notes are read.
        Do
            NewInterval = Mid(NoteCollection, x + 1, y - x - 1)
            NoteIndex(NoteCount) = GetNoteIndex(NewInterval)
            x = y
            NoteCount = NoteCount + 1
            y = InStr(x + 1, NoteCollection, ",")
        Loop While y > 0 And NoteCount <= 6

        ' The loop leaves NoteCount one past the number of notes read.
        NoteCount = NoteCount - 1

        For x = 1 To 12 : Intervals(x) = "0" : Next

        For x = 1 To NoteCount
            If RootIndex = 100 Then
                RootIndex = NoteIndex(x)
                MyNoteName = NoteNames(NoteIndex(x))
                ChordRoot = MyNoteName
            End If

            ' Shift the notes so the root lands at slot 1, wrapping into 1..12. Example: with root
            ' C(4), E(8) gives 8-3=5 and G(11) gives 8, so C,E,G becomes 100010010000, the "M"
            ' pattern.
            NoteIndex(x) = NoteIndex(x) - (RootIndex - 1)
            If NoteIndex(x) < 1 Then NoteIndex(x) = NoteIndex(x) + 12
            Intervals(NoteIndex(x)) = "1"
        Next

        For x = 1 To 12
            ' Str puts a leading space before positive numbers, and Trim keeps each slot to one
            ' character.
            MyInterval = MyInterval & Trim(Str(Intervals(x)))
        Next

        For x = 1 To 12
            If Mid$(MyInterval, x, 1) = "1" Then
                FoundIndex = FoundIndex + 1
            End If
        Next

        ' FoundIndex counts distinct pitch classes. A single pitch is named by its note alone.
        If FoundIndex > 1 Then
            PatternIndex = Me.MatchPattern(MyInterval, Inversion)
            If PatternIndex > 0 Then
                If Inversion = 1 Then
                    ChordName = MyNoteName & IntervalNames(PatternIndex)
                Else
                    ' Inversion k means the k-th set slot of the entered pattern is the true root.
                    ' Example: E,G,C gives 100100001000 with root E(8). It fits "M" on the third
                    ' try, and its third set slot is 9; 9+7=16 wraps to 4, which is C, giving
                    ' "CM".
                    y = 0
                    For x = 1 To 12
                        If Intervals(x) = 1 Then
                            y = y + 1
                            If y = Inversion Then
                                z = x + (RootIndex - 1)
                                If z > 12 Then z = z - 12
                                ChordName = NoteNames(z) & IntervalNames(PatternIndex)
                                ChordRoot = NoteNames(z)
                            End If
                        End If
                    Next
                End If
            Else
                ChordName = ""
            End If
        Else
            ChordName = MyNoteName
        End If

    End Function

    Private Sub ResetNames()
        NoteNames(1) = "A"
        NoteNames(2) = "A#"
        NoteNames(3) = "B"
        NoteNames(4) = "C"
        NoteNames(5) = "C#"
        NoteNames(6) = "D"
        NoteNames(7) = "D#"
        NoteNames(8) = "E"
        NoteNames(9) = "F"
        NoteNames(10) = "F#"
        NoteNames(11) = "G"
        NoteNames(12) = "G#"
    End Sub

    ''' <summary>
    ''' Writes the entered sharp or flat spelling into the slot it shares with its enharmonic
    ''' partner, so "Bb" replaces "A#" in slot 2. Plain letters change nothing. The change lasts
    ''' until ResetNames.
    ''' </summary>
    Private Sub NoteRemapper(ByVal sNote As String)
        Dim FirstLetter As String
        If InStr(1, sNote, "+") > 0 Or InStr(1, sNote, "#") > 0 Then
            FirstLetter = Left$(sNote, 1)

            Select Case FirstLetter
                Case Is = "A" : NoteNames(2) = sNote
                Case Is = "C" : NoteNames(5) = sNote
                Case Is = "D" : NoteNames(7) = sNote
                Case Is = "F" : NoteNames(10) = sNote
                Case Is = "G" : NoteNames(12) = sNote
            End Select

        End If

        If InStr(1, sNote, "-") > 0 Or InStr(1, sNote, "b") > 0 Then
            FirstLetter = Left$(sNote, 1)
            Select Case FirstLetter
                Case Is = "A" : NoteNames(12) = sNote
                Case Is = "B" : NoteNames(2) = sNote
                Case Is = "D" : NoteNames(5) = sNote
                Case Is = "E" : NoteNames(7) = sNote
                Case Is = "G" : NoteNames(10) = sNote
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Returns the table index that fits mInterval, or -1 if none does. Sets Inversion to the
    ''' rotation it fitted at, where 1 means as entered. The first pass needs an exact match. The
    ''' second pass accepts patterns that hold every entered note plus extra ones.
    ''' </summary>
    Private Function MatchPattern(ByVal mInterval As String, ByRef Inversion As Integer) As Integer
        Dim FoundNoteCount As Integer
        Dim y, x, z, mResult As Integer
        Dim CompareChord As String
        Dim ScaleItem As String
        Dim BreakLoop As Boolean
        Dim MinimumNoteCount As Integer
        Dim MinimumInversionsFound As Integer
        Dim MinInvCount As Integer
        Dim MinInv() As Integer
        Dim MinInvIdx() As Integer
        Dim MinInt As Integer

        MinimumInversionsFound = 0
        MinInvCount = 0
        MinInv = Nothing
        MinInt = 0

        BreakLoop = False
        'count how many notes in the interval
        For y = 1 To 12
            If Mid(mInterval, y, 1) = "1" Then
                FoundNoteCount = FoundNoteCount + 1
            End If
        Next
        'look for match according to Inversion
        Inversion = 0
        'x tracks current inversion value
        For x = 1 To FoundNoteCount
            mResult = -1
            'y tracks current interval name index
            For y = 1 To 49
                BreakLoop = False
                For z = 1 To 12

                    CompareChord = Mid(mInterval, z, 1)
                    ScaleItem = Mid(IntervalScale(y), z, 1)
                    If CompareChord <> ScaleItem Then
                        BreakLoop = True
                        Exit For
                    End If

                Next z

                If BreakLoop = False Then
                    mResult = y
                    Inversion = x
                    Return mResult
                End If

            Next y
            'if still not found then increment inversion
            'rotate the interval
            If FoundNoteCount > 1 Then
                ' Move everything before the second set slot to the end, so the next note becomes
                ' slot 1. Example: 100100001000 gives y=4 and becomes 100001000100. This needs at
                ' least two set slots, or InStr returns 0.
                y = InStr(2, mInterval, "1")
                CompareChord = Left$(mInterval, y - 1)
                ScaleItem = Right$(mInterval, 13 - y)
                mInterval = ScaleItem & CompareChord
            End If

        Next x

        Inversion = 0
        'first try to find the most basic interval name
        For x = 1 To FoundNoteCount
            mResult = -1
            'y tracks current interval name index
            'm6/9 must be found before 13th chord
            For y = 49 To 1 Step -1

                MinimumNoteCount = 0
                BreakLoop = False
                'if not then keep going
                For z = 1 To 12
                    CompareChord = Mid(mInterval, z, 1)
                    ScaleItem = Mid(IntervalScale(y), z, 1)
                    'find the highest count for minimum number of notes
                    If ScaleItem = "1" Then MinimumNoteCount = MinimumNoteCount + 1

                    ' A played note that is missing from the pattern rules the pattern out.
                    ' Pattern notes that were not played are allowed.
                    If CompareChord = "1" And ScaleItem = "0" Then
                        BreakLoop = True
                        Exit For
                    End If
                Next z

                If BreakLoop = False Then
                    'save the local minimum note count
                    MinInvCount = MinInvCount + 1
                    ' MinInt is fixed by the first candidate found in this pass. Later candidates
                    ' are kept only if their pattern has no more notes than that one.
                    If MinInvCount = 1 Then MinInt = MinimumNoteCount 'save minimum note count
                    If MinimumNoteCount <= MinInt Then
                        MinimumInversionsFound = MinimumInversionsFound + 1
                        ReDim Preserve MinInvIdx(MinimumInversionsFound)
                        ReDim Preserve MinInv(MinimumInversionsFound)
                        MinInvIdx(MinimumInversionsFound) = y
                        MinInv(MinimumInversionsFound) = x
                    End If
                End If

                ' With two distinct notes, the first candidate from the bottom of the table is
                ' returned at once.
                If FoundNoteCount <= 2 Then
                    'break on first occurance if chord is 2 notes
                    If BreakLoop = False Then
                        mResult = y
                        Inversion = x
                        Return mResult
                    End If

                End If

            Next y
            'rotate the interval
            If FoundNoteCount > 1 Then
                y = InStr(2, mInterval, "1")
                CompareChord = Left$(mInterval, y - 1)
                ScaleItem = Right$(mInterval, 13 - y)
                mInterval = ScaleItem & CompareChord
            End If

        Next x

        ' Among the kept candidates, the lowest table index wins, together with its rotation. If
        ' none were kept, mResult still holds -1.
        If FoundNoteCount > 2 And MinimumInversionsFound > 0 Then
            MinInt = 100
            For x = 1 To MinimumInversionsFound
                If MinInvIdx(x) < MinInt Then
                    'found a simpler answer
                    MinInt = MinInvIdx(x)
                    mResult = MinInvIdx(x)
                    Inversion = MinInv(x)
                End If
            Next x
        End If

        MatchPattern = mResult

    End Function

    ''' <summary>
    ''' Returns 0 when the name is not in NoteNames.
    ''' </summary>
    Private Function GetNoteIndex(ByVal NoteName As String) As Integer
        Dim x As Integer
        For x = 1 To 12
            If NoteNames(x) = NoteName Then
                GetNoteIndex = x
                Exit For
            End If
        Next x
    End Function

    ''' <summary>
    ''' Writes the 49 names one per line in table order, the order ChordNameLoad assigns by
    ''' position. RevertToDefaults also overwrites the names held in memory. Any exception gives
    ''' False instead of being thrown.
    ''' </summary>
    Public Function ChordNameSave(ByVal mFilename As String, Optional ByVal RevertToDefaults As Boolean = False) As Boolean
        'optionally resets to default chords then saves the chord names to the given file
        Dim x As Integer
        Dim fWrite As IO.StreamWriter
        If RevertToDefaults Then
            SetDefaultChords()
        End If

        Try

            fWrite = IO.File.CreateText(mFilename)
            'write names
            For x = 1 To 49
                fWrite.WriteLine(IntervalNames(x))
            Next
            fWrite.Close()
            ChordNameSave = True
        Catch ex As Exception
            ChordNameSave = False
        End Try

    End Function

    Public Sub ChordNameLoad()
        'getting data from the forms settings object
        'must use a reference to the form class
        'since this class is NOT a form the access to the global object is prohibited
        'loads from the XML settings with frmMain if they are not empty
        ' otherwise keeps the chord names defaults from this object
        Dim AllChords As String
        Dim PreviousPartition As Integer
        Dim CRLFLocation As Integer
        Dim MyChord As String
        Dim NewChordName As Integer

        AllChords = My.Forms.frmMain.ChordDefinition

        PreviousPartition = 0
        CRLFLocation = 0
        NewChordName = 1
        MyChord = ""

        ' Empty text leaves the names from SetDefaultChords in place.
        If AllChords <> "" Then
            'load names first
            PreviousPartition = -1 'starts at first letter B 0=A, -1=CRLF
            CRLFLocation = InStr(PreviousPartition + 2, AllChords, vbCrLf)

            ' Line n goes to IntervalNames(n), and only text followed by CRLF is read. Non-empty
            ' text must hold at least one CRLF and at most 49 lines. Example: "6/9" CRLF "maj9"
            ' CRLF has CRLFs at 4 and 10, giving Mid(1,3)="6/9" and Mid(6,4)="maj9".
            Do
                'File has A and new location of CRLF
                'get name chunk from A+2 MID location to (new/CRLF - old/CRLF) text
                MyChord = Mid(AllChords, PreviousPartition + 2, CRLFLocation - PreviousPartition - 2)
                'assign to intervalnames array
                IntervalNames(NewChordName) = MyChord
                'increment old location pointer
                PreviousPartition = CRLFLocation
                'move to the next chord name slot
                NewChordName = NewChordName + 1
                'start at current entry + 1
                CRLFLocation = InStr(PreviousPartition + 1, AllChords, vbCrLf)
            Loop While CRLFLocation > 0 'keep going while vbcrlf is still found
            '*** end load names
        End If

    End Sub
    ''' <summary>
    ''' Resets both scales and names. Table order matters: both passes prefer the lowest index, so
    ''' reordering entries changes results and misaligns saved names.
    ''' </summary>
    Public Sub SetDefaultChords()
        IntervalScale(1) = "101010010100"
        IntervalNames(1) = "6/9"
        IntervalScale(2) = "101010010001"
        IntervalNames(2) = "maj9"
        IntervalScale(3) = "100011010001"
        IntervalNames(3) = "maj11"
        IntervalScale(4) = "100010110001"
        IntervalNames(4) = "maj7#11"
        IntervalScale(5) = "101100010100"
        IntervalNames(5) = "m6/9"
        IntervalScale(6) = "101100010010"
        IntervalNames(6) = "m9"
        IntervalScale(7) = "100101010010"
        IntervalNames(7) = "m11"
        IntervalScale(8) = "100100010110"
        IntervalNames(8) = "m13"
        IntervalScale(9) = "101100010001"
        IntervalNames(9) = "m/Maj9"
        IntervalScale(10) = "100101010001"
        IntervalNames(10) = "m/Maj11"
        IntervalScale(11) = "100100010101"
        IntervalNames(11) = "m/Maj13"
        IntervalScale(12) = "101010010010"
        IntervalNames(12) = "9"
        IntervalScale(13) = "100010010110"
        IntervalNames(13) = "13"
        IntervalScale(14) = "110010010010"
        IntervalNames(14) = "7b9"
        IntervalScale(15) = "100110010010"
        IntervalNames(15) = "7#9"
        IntervalScale(16) = "101010001010"
        IntervalNames(16) = "9#5"
        IntervalScale(17) = "101010100010"
        IntervalNames(17) = "9b5"
        IntervalScale(18) = "100110001010"
        IntervalNames(18) = "7#5#9"
        IntervalScale(19) = "110010001010"
        IntervalNames(19) = "7#5b9"
        IntervalScale(20) = "100110100010"
        IntervalNames(20) = "7b5#9"
        IntervalScale(21) = "110010100010"
        IntervalNames(21) = "7b5b9"
        IntervalScale(22) = "100010110010"
        IntervalNames(22) = "7#11"
        IntervalScale(23) = "101010010000"
        IntervalNames(23) = "add2"
        IntervalScale(24) = "100011010000"
        IntervalNames(24) = "add4"
        IntervalScale(25) = "100010010100"
        IntervalNames(25) = "6"
        IntervalScale(26) = "100010010001"
        IntervalNames(26) = "maj7"
        IntervalScale(27) = "100001010010"
        IntervalNames(27) = "7sus4"
        IntervalScale(28) = "100010010101"
        IntervalNames(28) = "maj13"
        IntervalScale(29) = "100010100001"
        IntervalNames(29) = "maj7b5"
        IntervalScale(30) = "100101010000"
        IntervalNames(30) = "madd4"
        IntervalScale(31) = "100100010100"
        IntervalNames(31) = "m6"
        IntervalScale(32) = "100100010010"
        IntervalNames(32) = "m7"
        IntervalScale(33) = "101100010000"
        IntervalNames(33) = "madd9"
        IntervalScale(34) = "100100010001"
        IntervalNames(34) = "m/Maj7"
        IntervalScale(35) = "100100100010"
        IntervalNames(35) = "m7b5"
        IntervalScale(36) = "100010010010"
        IntervalNames(36) = "7"
        IntervalScale(37) = "100011010010"
        IntervalNames(37) = "11"
        IntervalScale(38) = "100010001010"
        IntervalNames(38) = "7#5"
        IntervalScale(39) = "100010100010"
        IntervalNames(39) = "7b5"
        IntervalScale(40) = "100100100100"
        IntervalNames(40) = "dim7"
        IntervalScale(41) = "100010010000"
        IntervalNames(41) = "M"
        IntervalScale(42) = "100100010000"
        IntervalNames(42) = "m"
        IntervalScale(43) = "100100100000"
        IntervalNames(43) = "dim"
        IntervalScale(44) = "100010001000"
        IntervalNames(44) = "aug"
        IntervalScale(45) = "100001010000"
        IntervalNames(45) = "sus4"
        IntervalScale(46) = "101000010000"
        IntervalNames(46) = "sus2"
        IntervalScale(47) = "100000110000"
        IntervalNames(47) = "#11"
        IntervalScale(48) = "100000010000"
        IntervalNames(48) = "5"
        IntervalScale(49) = "100000100000"
        IntervalNames(49) = "-5"
    End Sub
    ''' <summary>
    ''' SetDefaultChords must run before ChordNameLoad, so stored names override the defaults while
    ''' the scales stay fixed.
    ''' </summary>
    Public Sub New()
        'start with the default chords
        Call SetDefaultChords()

        'load chord definitions into current working names
        ChordNameLoad()

        'fill these array elements with the notes that can be
        'used.  Anything that isn't added here cannot be added
        'later.  You can include synonyms (altenate names) here.
        'if there is a match with one, then it stores a NOTE.

        AllowableNotes(1) = "A" : AllowableNotes(2) = "B" : AllowableNotes(3) = "C"
        AllowableNotes(4) = "D" : AllowableNotes(5) = "E" : AllowableNotes(6) = "F"
        ' A "+" or "-" suffix is an alternative sharp or flat sign, and NoteRemapper treats it
        ' like "#" or "b".
        AllowableNotes(7) = "G" : AllowableNotes(8) = "A+" : AllowableNotes(9) = "A#"
        AllowableNotes(10) = "B-" : AllowableNotes(11) = "Bb" : AllowableNotes(12) = "C+"
        AllowableNotes(13) = "C#" : AllowableNotes(14) = "D-" : AllowableNotes(15) = "Db"
        AllowableNotes(16) = "D+" : AllowableNotes(17) = "D#" : AllowableNotes(18) = "E-"
        AllowableNotes(19) = "Eb" : AllowableNotes(20) = "F+" : AllowableNotes(21) = "F#"
        AllowableNotes(22) = "G-" : AllowableNotes(23) = "Gb" : AllowableNotes(24) = "G+"
        AllowableNotes(25) = "G#" : AllowableNotes(26) = "A-" : AllowableNotes(27) = "Ab"
        'Starting values
        NoteNames(1) = "A" : NoteNames(2) = "A#" : NoteNames(3) = "B"
        ' These are the same values as ResetNames, and both must stay in semitone order from A.
        NoteNames(4) = "C" : NoteNames(5) = "C#" : NoteNames(6) = "D"
        NoteNames(7) = "D#" : NoteNames(8) = "E" : NoteNames(9) = "F"
        NoteNames(10) = "F#" : NoteNames(11) = "G" : NoteNames(12) = "G#"

    End Sub

End Class
