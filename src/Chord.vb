' Models one fretboard diagram: which string and fret positions are marked, a stack of decorations
' per position, the tuning, the fret shown at the top, up to two barres, and user labels. Notes
' are worked out as semitone indices 1 to 12 into a note-name table built by SharpFlatPreference.
' Tuning names are looked up in that table, so the spelling preference must be set before the
' tuning, as SetupAndClear and Reconfigure both do. New creates the decoration stacks,
' SetupAndClear or Reconfigure configure the diagram, and Fret marks positions that StringNote,
' GetName and GetAllNotes then read. Export writes the whole state as tagged text lines and Import
' reads them back through GetXML.
Option Explicit On
Public Class Chord
    Dim StringCt As Integer  ' Number of active strings
    Dim FretCt As Integer
    ''' <summary>
    ''' Indices 1 to 12 hold note names a semitone apart, filled by SharpFlatPreference; index 0 is
    ''' not filled there and is only exported and imported.
    ''' </summary>
    Dim NoteNames(12) As String
    ''' <summary>
    ''' Bounds are upper indices, so this covers strings 0 to 7 and frets 0 to 10; the note logic
    ''' uses strings from 1, and fret 0 is the open string.
    ''' </summary>
    Dim FretArray(7, 10) As Boolean
    ''' <summary>
    ''' One decoration stack per string and fret, each created in New; Fret marks a position in
    ''' FretArray when its stack is non-empty.
    ''' </summary>
    Dim FretStack(7, 10) As GrafStack
    ''' <summary>
    ''' Per string, the NoteNames index (1 to 12) of the open string, set by SetTuning or Import.
    ''' </summary>
    Dim Tuning(7) As Integer
    Dim ArrayIsChord As Boolean
    ''' <summary>
    ''' Fret shown as the first row of the diagram: a marked fret n above 0 sounds n + ChordTopFret
    ''' - 1 semitones above the open string, while fret 0 is unaffected.
    ''' </summary>
    Dim ChordTopFret As Integer
    ''' <summary>
    ''' Only slots 1 and 2 are used; slot 1 holds the most recently added barre (see AddBarre), and
    ''' 0 means unset.
    ''' </summary>
    Dim BarreFretNumber(2) As Integer
    Dim BarreLeftString(2) As Integer
    Dim BarreRightString(2) As Integer
    Dim UserName As String = ""
    Dim UserStringNotes(7) As String
    ''' <summary>
    ''' Held for the caller and carried through Export and Import.
    ''' </summary>
    Dim mSessionCalcChord As Boolean
    Dim mSessionShowNotes As Boolean
    ''' <summary>
    ''' GetName overwrites this with the analyzer's root, and IsRootString compares string notes
    ''' against it.
    ''' </summary>
    Dim RootNote As String

    ''' <summary>
    ''' Raw text last passed to SetTuning, kept so it can be returned and exported unchanged.
    ''' </summary>
    Private ThisTuningString As String

    Public Property CurrentRootNote() As String
        Get
            Return RootNote
        End Get
        Set(ByVal value As String)
            RootNote = value
        End Set
    End Property
    Public Property SessionShowNotes() As Boolean
        Get
            Return mSessionShowNotes
        End Get
        Set(ByVal value As Boolean)
            mSessionShowNotes = value
        End Set
    End Property
    Public Property SessionCalcChord() As Boolean
        Get
            Return mSessionCalcChord
        End Get
        Set(ByVal value As Boolean)
            mSessionCalcChord = value
        End Set
    End Property


    Public Property UserChordName() As String
        Get
            Return UserName
        End Get

        Set(ByVal value As String)
            UserName = value
        End Set

    End Property

    ''' <summary>
    ''' Default indexed property over UserStringNotes; valid indices are 0 to 7.
    ''' </summary>
    Default Public Property UserStringText(ByVal StringNo As Integer) As String
        Get
            Return UserStringNotes(StringNo)
        End Get
        Set(ByVal value As String)
            UserStringNotes(StringNo) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the text between the first case-insensitive "&lt;Parameter&gt;" and the next "&lt;/"
    ''' after it, or "" when the tag is absent or empty. The closing tag name is not checked, only
    ''' its "&lt;/" start. Because "&gt;" is part of the search, "&lt;fretarray11&gt;" does not
    ''' match inside "&lt;fretarray110&gt;".
    ''' </summary>
    Private Function GetXML(ByVal Parameter As String, ByVal XMLString As String) As String
        Dim t, spos, epos As Integer
        Dim tString As String = ""

        Parameter = "<" & Parameter & ">"
        t = InStr(XMLString, Parameter, CompareMethod.Text)
        If t > 0 Then
            spos = t + Len(Parameter)
            epos = InStr(spos, XMLString, "</", CompareMethod.Text)
            ' InStr gives 0 when no "</" follows, and epos equal to spos means empty content; both
            ' keep the "" default.
            If epos > spos Then
                tString = Mid(XMLString, spos, epos - spos)
            End If
        End If
        Return tString
    End Function
    ''' <summary>
    ''' Builds one line per value in the tag format Import reads back; every string 0 to 7, fret 0
    ''' to 10 and note index 0 to 12 is written, whatever the string count. Position tags join the
    ''' string and fret digits, so string 2, fret 10 gives "fretarray210", and decoration tags then
    ''' add the 1-based stack index.
    ''' </summary>
    Public Function Export() As String
        Dim exportString As String

        exportString = ""
        exportString = "<version>QC30</version>" & vbCrLf
        exportString = exportString & "<strings>" & StringCt.ToString & "</strings>" & vbCrLf
        exportString = exportString & "<fretct>" & FretCt.ToString & "</fretct>" & vbCrLf
        exportString = exportString & "<userchordname>" & UserChordName & "</userchordname>" & vbCrLf

        Dim i As Integer
        For i = 0 To 7
            exportString = exportString & "<userstringtext" & i.ToString & ">" & UserStringNotes(i) & "</userstringtext" & i.ToString & ">" & vbCrLf
        Next
        For i = 0 To 12
            exportString = exportString & "<notename" & i.ToString & ">" & NoteNames(i) & "</notename" & i.ToString & ">" & vbCrLf
        Next
        For i = 0 To 7
            Dim j As Integer
            For j = 0 To 10
                If FretArray(i, j) Then
                    exportString = exportString & "<fretarray" & i.ToString & j.ToString & ">1</fretarray" & i.ToString & j.ToString & ">" & vbCrLf
                Else
                    exportString = exportString & "<fretarray" & i.ToString & j.ToString & ">0</fretarray" & i.ToString & j.ToString & ">" & vbCrLf
                End If

                ' Depth is written first so Import knows how many name, color and text entries to
                ' read for this position.
                exportString = exportString & "<fretstackdepth" & i.ToString & j.ToString & ">" & FretStack(i, j).Count.ToString & "</fretstackdepth" & i.ToString & j.ToString & ">" & vbCrLf
                Dim k As Integer
                For k = 1 To FretStack(i, j).Count
                    exportString = exportString & "<fretstackname" & i.ToString & j.ToString & k.ToString & ">" & FretStack(i, j).GetName(k) & "</fretstackname" & i.ToString & j.ToString & k.ToString & ">" & vbCrLf
                    exportString = exportString & "<fretstackcolor" & i.ToString & j.ToString & k.ToString & ">" & FretStack(i, j).GetColorString(k) & "</fretstackcolor" & i.ToString & j.ToString & k.ToString & ">" & vbCrLf
                    exportString = exportString & "<fretstacktext" & i.ToString & j.ToString & k.ToString & ">" & FretStack(i, j).GetText(k) & "</fretstacktext" & i.ToString & j.ToString & k.ToString & ">" & vbCrLf
                Next
            Next
        Next
        For i = 0 To 7
            exportString = exportString & "<tuning" & i.ToString & ">" & Tuning(i).ToString & "</tuning" & i.ToString & ">" & vbCrLf
        Next

        If ArrayIsChord Then
            exportString = exportString & "<arrayischord>1</arrayischord>" & vbCrLf
        Else
            exportString = exportString & "<arrayischord>0</arrayischord>" & vbCrLf
        End If
        exportString = exportString & "<chordtopfret>" & ChordTopFret.ToString & "</chordtopfret>" & vbCrLf
        ' Slot 1 uses the plain tag names and slot 2 the "barre2" names; Import finds values by
        ' opening tag alone.
        exportString = exportString & "<barrefretnumber>" & BarreFretNumber(1).ToString & "</barrefretnumber>" & vbCrLf
        exportString = exportString & "<barreleftstring>" & BarreLeftString(1).ToString & "</barreleftstring>" & vbCrLf
        exportString = exportString & "<barrerightstring>" & BarreRightString(1).ToString & "</barrerightstring>" & vbCrLf

        exportString = exportString & "<barre2fretnumber>" & BarreFretNumber(2).ToString & "</barrefretnumber>" & vbCrLf
        exportString = exportString & "<barre2leftstring>" & BarreLeftString(2).ToString & "</barreleftstring>" & vbCrLf
        exportString = exportString & "<barre2rightstring>" & BarreRightString(2).ToString & "</barrerightstring>" & vbCrLf
        If mSessionCalcChord Then
            exportString = exportString & "<sessioncalcchord>1</sessioncalcchord>" & vbCrLf
        Else
            exportString = exportString & "<sessioncalcchord>0</sessioncalcchord>" & vbCrLf
        End If
        If mSessionShowNotes Then
            exportString = exportString & "<sessionshownotes>1</sessionshownotes>" & vbCrLf
        Else
            exportString = exportString & "<sessionshownotes>0</sessionshownotes>" & vbCrLf
        End If
        exportString = exportString & "<rootnotename>" & RootNote & "</rootnotename>" & vbCrLf
        exportString = exportString & "<thistuningstring>" & ThisTuningString & "</thistuningstring>" & vbCrLf
        exportString = exportString & "</chord>"

        Return exportString
    End Function
    ''' <summary>
    ''' Restores state written by Export. A missing tag reads as "", which Val turns into 0 and the
    ''' flag checks into False, so absent fields are reset rather than kept. Tuning indices and
    ''' tuning text are restored as stored without calling SetTuning, so NoteNames must also come
    ''' from the input for those indices to name notes.
    ''' </summary>
    Public Sub Import(ByVal Encoded As String)
        Dim tempstring, ReadStringName, ReadStringColor, ReadStringText As String
        Dim ReadDecorationColor As Color
        Dim ReadStackDepth As Integer
        Dim ReadFretArray As String

        ' StringCt is assigned directly, so unlike the Strings setter this clears no marks.
        StringCt = CInt(Val(GetXML("strings", Encoded)))
        FretCt = CInt(Val(GetXML("fretct", Encoded)))

        UserChordName = GetXML("userchordname", Encoded)
        Dim i As Integer
        For i = 0 To 7
            UserStringNotes(i) = GetXML("userstringtext" & i.ToString, Encoded)
        Next

        For i = 0 To 12
            NoteNames(i) = GetXML("notename" & i.ToString, Encoded)
        Next
        For i = 0 To 7
            Dim j As Integer
            For j = 0 To 10
                ReadFretArray = GetXML("fretarray" & i.ToString & j.ToString, Encoded)
                ' Only the exact text "1" marks a position; anything else, including a missing
                ' tag, clears it.
                If ReadFretArray = "1" Then
                    FretArray(i, j) = True
                Else
                    FretArray(i, j) = False
                End If
                ReadStackDepth = CInt(Val(GetXML("fretstackdepth" & i.ToString & j.ToString, Encoded)))
                ' Each stack is emptied before its entries are pushed back, so importing over a
                ' used chord keeps no old decorations.
                FretStack(i, j).Clear()
                If ReadStackDepth >= 1 Then
                    Dim k As Integer
                    For k = 1 To ReadStackDepth
                        ReadStringName = GetXML("fretstackname" & i.ToString & j.ToString & k.ToString, Encoded)
                        ReadStringColor = GetXML("fretstackcolor" & i.ToString & j.ToString & k.ToString, Encoded)
                        ' The stored color text is read as hexadecimal by prefixing "&H" for Val
                        ' and then made into a Color; an empty value gives 0.
                        ReadDecorationColor = Color.FromArgb(CInt(Val("&H" & ReadStringColor)))
                        ReadStringText = GetXML("fretstacktext" & i.ToString & j.ToString & k.ToString, Encoded)
                        FretStack(i, j).Push(ReadStringName, ReadDecorationColor, ReadStringText)
                    Next
                End If
            Next
        Next
        For i = 0 To 7
            Tuning(i) = CInt(Val(GetXML("tuning" & i.ToString, Encoded)))
        Next
        tempstring = GetXML("arrayischord", Encoded)
        If tempstring = "1" Then
            ArrayIsChord = True
        Else
            ArrayIsChord = False
        End If
        ChordTopFret = CInt(Val(GetXML("chordtopfret", Encoded)))
        BarreFretNumber(1) = CInt(Val(GetXML("barrefretnumber", Encoded)))
        BarreLeftString(1) = CInt(Val(GetXML("barreleftstring", Encoded)))
        BarreRightString(1) = CInt(Val(GetXML("barrerightstring", Encoded)))
        BarreFretNumber(2) = CInt(Val(GetXML("barre2fretnumber", Encoded)))
        BarreLeftString(2) = CInt(Val(GetXML("barre2leftstring", Encoded)))
        BarreRightString(2) = CInt(Val(GetXML("barre2rightstring", Encoded)))
        tempstring = GetXML("sessioncalcchord", Encoded)
        If tempstring = "1" Then
            mSessionCalcChord = True
        Else
            mSessionCalcChord = False
        End If
        tempstring = GetXML("sessionshownotes", Encoded)
        If tempstring = "1" Then
            mSessionShowNotes = True
        Else
            mSessionShowNotes = False
        End If
        RootNote = GetXML("rootnotename", Encoded)
        ThisTuningString = GetXML("thistuningstring", Encoded)

    End Sub
    ''' <summary>
    ''' Prepares a new diagram. Note names come before the tuning because SetTuning looks names up
    ''' in NoteNames. Then the top fret goes back to 1, barres are cleared, and the user labels and
    ''' root are blanked.
    ''' </summary>
    Public Sub SetupAndClear(ByVal PreferSharp As Boolean, ByVal SharpSymbol As String, ByVal FlatSymbol As String, _
                             ByVal StringCount As Integer, ByVal TuningString As String, _
                             ByVal IsChord As Boolean, _
                             ByVal FretCount As Integer)
        SharpFlatPreference(PreferSharp, SharpSymbol, FlatSymbol)
        SetTuning(TuningString)
        ChordTopFret = 1
        ArrayIsChord = IsChord
        ClearBarre()
        ' Assigning the property rather than StringCt is what clears every mark and decoration on
        ' strings 1 to 7.
        Strings = StringCount
        UserChordName = ""
        RootNote = ""

        Dim i As Integer
        For i = 0 To 7
            UserStringNotes(i) = ""
        Next
        FretCt = FretCount

    End Sub
    Public Sub ClearBarre()
        BarreFretNumber(1) = 0
        BarreLeftString(1) = 0
        BarreRightString(1) = 0
        BarreFretNumber(2) = 0
        BarreLeftString(2) = 0
        BarreRightString(2) = 0
    End Sub

    ''' <summary>
    ''' Sets note names, tuning, mode, string count and fret count like SetupAndClear, but assigns
    ''' StringCt directly, so marks, decorations, barres, top fret and labels are kept.
    ''' </summary>
    Public Sub Reconfigure(ByVal PreferSharp As Boolean, ByVal SharpSymbol As String, ByVal FlatSymbol As String, _
                           ByVal StringCount As Integer, ByVal TuningString As String, _
                           ByVal IsChord As Boolean, _
                           ByVal FretCount As Integer)
        SharpFlatPreference(PreferSharp, SharpSymbol, FlatSymbol)
        SetTuning(TuningString)

        ArrayIsChord = IsChord
        StringCt = StringCount
        FretCt = FretCount
    End Sub
    Public Property Frets() As Integer
        Get
            Frets = FretCt
        End Get
        Set(ByVal Value As Integer)
            FretCt = Value
        End Set
    End Property
    Public Property Strings() As Integer
        Get
            Strings = StringCt
        End Get
        Set(ByVal Value As Integer)
            ' Any assignment wipes marks and stacks on strings 1 to 7, even when the count is
            ' unchanged.
            StringCt = Value
            Dim strindex, fretindex As Integer
            For strindex = 1 To 7
                For fretindex = 0 To 10
                    FretArray(strindex, fretindex) = False
                    FretStack(strindex, fretindex).Clear()
                Next
            Next
        End Set
    End Property

    ''' <summary>
    ''' Changes the count without the clearing the Strings setter does.
    ''' </summary>
    Public Sub StringReset(ByVal NewStringCt As Integer)
        StringCt = NewStringCt
    End Sub

    Public Function BarreFret(ByVal BarreNo As Integer) As Integer
        Return BarreFretNumber(BarreNo)
    End Function
    Public Function BarreLeft(ByVal BarreNo As Integer) As Integer
        Return BarreLeftString(BarreNo)
    End Function
    Public Function BarreRight(ByVal BarreNo As Integer) As Integer
        Return BarreRightString(BarreNo)
    End Function
    ''' <summary>
    ''' Keeps two barres, with slot 1 the newest. A fret matching slot 1 replaces it in place. One
    ''' matching slot 2 moves old slot 1 into slot 2 and takes slot 1. Otherwise slot 1 shifts to
    ''' slot 2 and old slot 2 is dropped. Example: slots 3 and 5; adding fret 5 gives 5 and 3, then
    ''' adding 7 gives 7 and 5.
    ''' </summary>
    Public Sub AddBarre(ByVal BarreFret As Integer, ByVal BarreLeft As Integer, ByVal BarreRight As Integer)
        If BarreFret = BarreFretNumber(1) Then
            BarreFretNumber(1) = BarreFret
            BarreLeftString(1) = BarreLeft
            BarreRightString(1) = BarreRight
        ElseIf BarreFret = BarreFretNumber(2) Then
            Dim temp1, temp2, temp3 As Integer
            temp1 = BarreFretNumber(1)
            temp2 = BarreLeftString(1)
            temp3 = BarreRightString(1)
            ' The copy from slot 2 into slot 1 is overwritten just below; the net effect is old
            ' slot 1 in slot 2 and the new barre in slot 1.
            BarreFretNumber(1) = BarreFretNumber(2)
            BarreLeftString(1) = BarreLeftString(2)
            BarreRightString(1) = BarreRightString(2)
            BarreFretNumber(2) = temp1
            BarreLeftString(2) = temp2
            BarreRightString(2) = temp3
            BarreFretNumber(1) = BarreFret
            BarreLeftString(1) = BarreLeft
            BarreRightString(1) = BarreRight
        Else
            BarreFretNumber(2) = BarreFretNumber(1)
            BarreLeftString(2) = BarreLeftString(1)
            BarreRightString(2) = BarreRightString(1)
            BarreFretNumber(1) = BarreFret
            BarreLeftString(1) = BarreLeft
            BarreRightString(1) = BarreRight
        End If
    End Sub
    ''' <summary>
    ''' A barre counts only when its fret and both string bounds are positive, so cleared slots (all
    ''' 0) report False.
    ''' </summary>
    Public Function HasBarre1() As Boolean
        If BarreFretNumber(1) > 0 And BarreLeftString(1) > 0 And BarreRightString(1) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function HasBarre2() As Boolean
        If BarreFretNumber(2) > 0 And BarreLeftString(2) > 0 And BarreRightString(2) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Fills indices 1 to 12 as semitones upward from A, spelling the five black keys as sharps or
    ''' flats; for example, index 2 is "A" &amp; SharpSymbol or "B" &amp; FlatSymbol. Note names in
    ''' tuning strings must match this spelling to be found.
    ''' </summary>
    Public Sub SharpFlatPreference(ByVal PreferSharp As Boolean, ByVal SharpSymbol As String, ByVal FlatSymbol As String)
        NoteNames(1) = "A"
        NoteNames(3) = "B"
        NoteNames(4) = "C"
        NoteNames(6) = "D"
        NoteNames(8) = "E"
        NoteNames(9) = "F"
        NoteNames(11) = "G"

        If PreferSharp Then
            NoteNames(2) = "A" & SharpSymbol
            NoteNames(5) = "C" & SharpSymbol
            NoteNames(7) = "D" & SharpSymbol
            NoteNames(10) = "F" & SharpSymbol
            NoteNames(12) = "G" & SharpSymbol
        Else
            NoteNames(2) = "B" & FlatSymbol
            NoteNames(5) = "D" & FlatSymbol
            NoteNames(7) = "E" & FlatSymbol
            NoteNames(10) = "G" & FlatSymbol
            NoteNames(12) = "A" & FlatSymbol
        End If
    End Sub
    ''' <summary>
    ''' Returns the position of NoteName in NoteNames by exact match; with no match the function
    ''' ends without Return and yields 0.
    ''' </summary>
    Private Function TuningIndex(ByVal NoteName As String) As Integer
        Dim i As Integer
        For i = 1 To 12
            If NoteNames(i) = NoteName Then
                Return i
            End If
        Next
    End Function
    ''' <summary>
    ''' Only text followed by a comma is read: "E,A,D,G,B,E," sets Tuning(1) to Tuning(6) to 8, 1,
    ''' 6, 11, 3, 8, and anything after the last comma is ignored. Strings not named keep their
    ''' earlier tuning.
    ''' </summary>
    Public Sub SetTuning(ByVal TuningString As String)
        Dim curstr As Integer
        Dim curnote As String
        Dim startpos, nextpos As Integer

        ThisTuningString = TuningString
        curstr = 0
        startpos = 1
        nextpos = InStr(startpos, TuningString, ",")
        Do While nextpos > 0
            curnote = Mid(TuningString, startpos, nextpos - startpos)
            curstr = curstr + 1
            Tuning(curstr) = TuningIndex(curnote)

            startpos = nextpos + 1
            nextpos = InStr(startpos, TuningString, ",")
        Loop
    End Sub
    Public Function GetTuning(ByVal StringNo As Integer) As Integer
        Return Tuning(StringNo)
    End Function
    Public Function GetTuningString() As String
        Return ThisTuningString
    End Function
    Public Property IsChord() As Boolean
        Get
            IsChord = ArrayIsChord
        End Get
        Set(ByVal Value As Boolean)
            ArrayIsChord = Value
        End Set
    End Property

    Public Property TopFret() As Integer
        Get
            TopFret = ChordTopFret
        End Get
        Set(ByVal Value As Integer)
            ChordTopFret = Value
        End Set
    End Property

    ''' <summary>
    ''' Pushes a decoration onto a position and marks it. In chord mode a string sounds only one
    ''' fret, so every mark on the string is cleared and every other fret's stack is emptied. The
    ''' target stack keeps its earlier entries and gets the new one on top.
    ''' </summary>
    Public Sub Fret(ByVal StringNo As Integer, ByVal FretNo As Integer, ByVal DecName As String, ByVal DecColor As Color, ByVal DecText As String)
        Dim wasFretted As Boolean
        wasFretted = FretArray(StringNo, FretNo)
        If Me.IsChord Then
            Dim fretIndex As Integer
            For fretIndex = 0 To 10
                FretArray(StringNo, fretIndex) = False
                If fretIndex <> FretNo Then
                    FretStack(StringNo, fretIndex).Clear()
                End If
            Next
        End If
        FretStack(StringNo, FretNo).Push(DecName, DecColor, DecText)
        ' The mark follows the stack: after the push it is set whenever the stack holds anything.
        If FretStack(StringNo, FretNo).Count > 0 Then
            FretArray(StringNo, FretNo) = True
        Else : FretArray(StringNo, FretNo) = False
        End If
    End Sub
    Public Function GetFret(ByVal StringNo As Integer, ByVal FretNo As Integer) As Boolean
        Return FretArray(StringNo, FretNo)
    End Function
    ''' <summary>
    ''' Joins the names of entries 1 to depth with no separator; an empty stack gives "".
    ''' </summary>
    Public Function GetFretStack(ByVal StringNo As Integer, ByVal FretNo As Integer) As String
        Dim GetFretStackVal As String = ""
        Dim i As Integer
        For i = 1 To FretStack(StringNo, FretNo).Count
            GetFretStackVal = GetFretStackVal & FretStack(StringNo, FretNo).GetName(i)
        Next
        Return GetFretStackVal
    End Function
    Public Function GetStackDepth(ByVal StringNo As Integer, ByVal FretNo As Integer) As Integer
        Return FretStack(StringNo, FretNo).Count
    End Function
    Public Function GetStackName(ByVal StringNo As Integer, ByVal FretNo As Integer, ByVal DecorationNumber As Integer) As String
        Return FretStack(StringNo, FretNo).GetName(DecorationNumber)
    End Function
    Public Function GetStackColor(ByVal StringNo As Integer, ByVal FretNo As Integer, ByVal DecorationNumber As Integer) As Color
        Return FretStack(StringNo, FretNo).GetColor(DecorationNumber)
    End Function
    Public Function GetStackText(ByVal StringNo As Integer, ByVal FretNo As Integer, ByVal DecorationNumber As Integer) As String
        Return FretStack(StringNo, FretNo).GetText(DecorationNumber)
    End Function

    ''' <summary>
    ''' RootNote is only as current as the last GetName, CurrentRootNote assignment or Import, so
    ''' call GetName after changing frets before relying on this.
    ''' </summary>
    Public Function IsRootString(ByVal StringNo As Integer) As Boolean
        If ArrayIsChord And _
        (Not RootNote = "") And _
        (StringNote(StringNo) = RootNote) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Nut marker: "O" when the open string is marked, " " when only a fretted position is marked,
    ''' and "X" when the string has no mark.
    ''' </summary>
    Public Function NutText(ByVal StringNo As Integer) As String
        If FretArray(StringNo, 0) Then
            Return "O"
        Else
            Dim fret As Integer
            For fret = 1 To 10
                If FretArray(StringNo, fret) Then
                    Return " "
                End If
            Next
        End If
        Return "X"
    End Function

    ''' <summary>
    ''' Passes the sounding note of each string from 1 to StringCt, skipping unmarked strings, to a
    ''' ChordAnalyzer and returns its ChordName; repeated notes are all passed. As a side effect
    ''' RootNote takes the analyzer's root. With no sounding string it returns "" and leaves
    ''' RootNote unchanged.
    ''' </summary>
    Public Function GetName() As String
        Dim stringnum As Integer
        Dim thisString As String
        Dim chordname As String
        Dim chordstring As ChordAnalyzer = New ChordAnalyzer
        Dim notecount As Integer

        notecount = 0
        For stringnum = 1 To StringCt
            thisString = StringNote(stringnum)
            If Not thisString = "" Then
                notecount = notecount + 1
                chordstring.AddNote(thisString)
            End If
        Next
        If notecount > 0 Then
            chordname = chordstring.ChordName
            RootNote = chordstring.ChordRootNote
            Return chordname
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Only the highest marked fret counts, found by scanning from 10 down to 0. Frets above 0 are
    ''' shifted by ChordTopFret - 1 and then wrapped into 1 to 12. Example: open index 8 (E), fret 1
    ''' and top fret 5 give 1 + 8 + 4 = 13, wrapped to 1, "A". An unmarked string returns "".
    ''' </summary>
    Public Function StringNote(ByVal StringNo As Integer) As String
        Dim thisfret, foundfret, retfret As Integer
        thisfret = Tuning(StringNo)
        foundfret = -1
        For retfret = 10 To 0 Step -1
            If FretArray(StringNo, retfret) Then
                foundfret = retfret
                Exit For
            End If
        Next
        If foundfret > -1 Then
            If foundfret > 0 Then
                foundfret = foundfret + thisfret + (ChordTopFret - 1)
            Else
                foundfret = foundfret + thisfret
            End If
            Do While foundfret > 12
                foundfret = foundfret - 12
            Loop
            Return NoteNames(foundfret)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same arithmetic as StringNote for any fret, whether or not it is marked; a negative FretNo
    ''' returns "". Example: index 1 (A), fret 2, top fret 1 gives 3, "B".
    ''' </summary>
    Public Function CalculateNote(ByVal StringNo As Integer, ByVal FretNo As Integer) As String
        Dim notefret, thistuning As Integer

        notefret = FretNo
        thistuning = Tuning(StringNo)
        If notefret > -1 Then
            If notefret > 0 Then
                notefret = notefret + thistuning + (ChordTopFret - 1)
            Else
                notefret = notefret + thistuning
            End If
            Do While notefret > 12
                notefret = notefret - 12
            Loop
            Return NoteNames(notefret)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Unlike StringNote, this counts every marked fret on a string, not just the highest. Each
    ''' distinct note appears once, in first-seen order and followed by a comma, as in "E,B,".
    ''' </summary>
    Public Function GetAllNotes() As String
        Dim stringnum, fretnum, foundfret, thistuning As Integer
        Dim AllNotes As String

        foundfret = -1
        AllNotes = ""
        For stringnum = 1 To StringCt
            thistuning = Tuning(stringnum)
            For fretnum = 10 To 0 Step -1
                If FretArray(stringnum, fretnum) Then
                    foundfret = fretnum
                    If foundfret > 0 Then
                        foundfret = foundfret + thistuning + (ChordTopFret - 1)
                    Else
                        foundfret = foundfret + thistuning
                    End If
                    Do While foundfret > 12
                        foundfret = foundfret - 12
                    Loop
                    ' Whole entries are compared, so "B" is still added after "Bb,".
                    If InStr("," & AllNotes, "," & NoteNames(foundfret) & ",") = 0 Then
                        AllNotes = AllNotes & NoteNames(foundfret) & ","
                    End If
                End If
            Next
        Next
        Return AllNotes
    End Function
    ''' <summary>
    ''' Each cell needs its own GrafStack before Fret, Strings, Import or Export use FretStack, so
    ''' all 8 × 11 positions are filled here.
    ''' </summary>
    Public Sub New()
        Dim i, j As Integer
        For i = 0 To 7
            For j = 0 To 10
                FretStack(i, j) = New GrafStack
            Next j
        Next i

    End Sub
End Class
