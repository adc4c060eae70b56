''' <summary>
''' Entries live in slots 1 to mIndex of three parallel arrays, and slot 0 is never used.
''' FreeText, when present, is kept in the highest slot.
''' </summary>
Public Class GrafStack

    ' This class holds the graphical objects in the score.

    Private mIndex As Integer = 0
    Private DecName() As String    ' Names of decorations.
    Private DecColor() As String    ' Colors of decorations (in string form).
    Private DecText() As String    ' Text of decorations.

    ' ´´´´ Public Methods ´´´´

    Public ReadOnly Property Count() As Integer
        Get
            ' This is the number of entries, so valid indexes for the getters run from 1 to
            ' this value.
            Return mIndex
        End Get
    End Property

    Public Sub Clear()
        ' Two slots are allocated (0 and 1) so the arrays exist even while the count is 0.
        mIndex = 1
        ReDim DecName(mIndex)
        ReDim DecColor(mIndex)
        ReDim DecText(mIndex)
        DecName(mIndex) = ""
        DecColor(mIndex) = ""
        DecText(mIndex) = ""
        mIndex = 0
    End Sub

    ''' <summary>
    ''' Decoration must be non-empty, because Left with a negative length throws. Its last
    ''' character is dropped to form the variant prefix, so "Accent2" gives "Accent", and
    ''' Accent1 to Accent3 are removed before Accent2 is added.
    ''' </summary>
    Public Sub Push(ByVal Decoration As String, ByVal DecorationColor As Color, ByVal DecorationText As String)

        Dim mPrefix As String

        ' If Decoration is already listed, then delete it.  If it isn't listed,
        '   then add it.

        mPrefix = Left(Decoration, Decoration.Length - 1)
        ' True means an identical entry was found and removed, or a FreeText took the new text,
        ' so the toggle ends here. For FreeText, only identical text is removed.
        If DeleteDecoration(Decoration, DecorationText) = False Then
            ' First, delete any of the integer modification of this name.
            DeleteDecoration(mPrefix & "1")
            DeleteDecoration(mPrefix & "2")
            DeleteDecoration(mPrefix & "3")
            mIndex = mIndex + 1
            ' ReDim Preserve also works when Clear was never called and the arrays are still
            ' unallocated.
            ReDim Preserve DecName(mIndex)
            ReDim Preserve DecColor(mIndex)
            ReDim Preserve DecText(mIndex)
            DecName(mIndex) = Decoration
            DecColor(mIndex) = ColorEncode(DecorationColor)
            DecText(mIndex) = DecorationText
        End If

        ' Last, copy any FreeText to the highest index position.

        MoveTextToTop()

    End Sub

    Public Function GetText(ByVal DecorationIndex As Integer) As String

        ' Given an index number into the list, return the text.

        GetText = DecText(DecorationIndex)

    End Function

    Public Function GetName(ByVal DecorationIndex As Integer) As String

        ' Given an index number into the list, return the name.

        GetName = DecName(DecorationIndex)

    End Function

    Public Function GetColor(ByVal DecorationIndex As Integer) As Color

        ' Given an index number into the list, return the color.

        GetColor = ColorDecode(DecColor(DecorationIndex))

    End Function

    Public Function GetColorString(ByVal DecorationIndex As Integer) As String

        ' Given an index number into the list, return the color as a string of hex numbers.

        GetColorString = DecColor(DecorationIndex)

    End Function

    ' ´´´´ Private methods ´´´´

    Private Function ColorEncode(ByVal mColor As System.Drawing.Color) As String

        ' Given a color, return a string of hex numbers representing it.

        ColorEncode = Hex(mColor.ToArgb)

    End Function

    Private Function ColorDecode(ByVal mString As String) As System.Drawing.Color

        ' Given a string of hex numbers, (which presumably represent a color)
        '   return the Color.
        ' Val() will handle a short string with leading zeros.

        Dim mInt As Integer
        ' Hex drops leading zeros, so a colour with alpha 0 is stored as a shorter string.
        ' This line parses it back to the same packed ARGB value.
        mInt = Val("&H" & mString)
        Return Color.FromArgb(mInt)

    End Function

    ' ó   Description: Find a decoration and delete it from the array.
    ' ó   Decoration is the name of the decoration to delete.
    ' ó   Returns true if we changed something.  Returns false if
    ' ó     there was nothing to change.

    Private Function DeleteDecoration(ByVal Decoration As String, Optional ByVal DecorationText As String = "") As Boolean

        Dim mFound As Boolean
        Dim mTextChanged As Boolean = False
        mFound = False

        If mIndex > 0 Then
            ' Only the first matching entry is removed. Later entries shift down one slot to
            ' close the gap.
            For mIDX As Integer = 1 To mIndex
                If mFound Then
                    ' Carry everything up one slot.
                    DecName(mIDX - 1) = DecName(mIDX)
                    DecColor(mIDX - 1) = DecColor(mIDX)
                    DecText(mIDX - 1) = DecText(mIDX)
                Else

                    ' Move along the stack looking for the decoration's name.

                    If DecName(mIDX) = Decoration Then
                        ' FreeText with different text is not removed. Its text is replaced
                        ' instead, which is reported as a change.
                        If Decoration = "FreeText" Then

                            ' We will only delete FreeText if the text is the same.

                            If DecorationText = DecText(mIDX) Then
                                mFound = True
                            Else

                                ' If we have a matching decoration with different text,
                                '   then exchange the text.

                                DecText(mIDX) = DecorationText
                                mTextChanged = True
                            End If
                        Else
                            mFound = True
                        End If
                    End If
                End If
            Next
        End If

        ' Drop the name, color, and text all up one slot and trim the array by one.
        ' Unless FreeText has the same text, in which case the text is deleted.

        If mFound Then
            ' With one entry left, the arrays are kept and only emptied, matching the state
            ' after Clear.
            If mIndex > 1 Then
                mIndex = mIndex - 1
                ReDim Preserve DecName(mIndex)
                ReDim Preserve DecColor(mIndex)
                ReDim Preserve DecText(mIndex)
            ElseIf mIndex = 1 Then
                DecName(mIndex) = ""
                DecColor(mIndex) = ""
                DecText(mIndex) = ""
                mIndex = 0
            End If
        End If

        Return mFound Or mTextChanged

    End Function

    Private Sub MoveTextToTop()

        ' Find a FreeText and move it to the top of the stack.

        Dim mTempColor As String = ""
        Dim mTempText As String = ""
        Dim mFoundFree As Boolean = False

        If mIndex > 0 Then
            ' Only the first FreeText is moved. The entries after it shift down, so [A,
            ' FreeText, B] becomes [A, B, FreeText].
            For tIDX As Integer = 1 To mIndex
                If mFoundFree Then
                    ' If we've found the one to move,
                    '   then drop everything up one slot.
                    DecName(tIDX - 1) = DecName(tIDX)
                    DecColor(tIDX - 1) = DecColor(tIDX)
                    DecText(tIDX - 1) = DecText(tIDX)
                Else
                    ' Find the FreeText and copy its data.
                    If DecName(tIDX) = "FreeText" Then
                        mTempColor = DecColor(tIDX)
                        mTempText = DecText(tIDX)
                        mFoundFree = True
                    End If
                End If
            Next
        End If

        ' Copy the FreeText to the highest slot.

        If mFoundFree Then
            ' This overwrites the last slot, which holds a copy after the shift.
            DecName(mIndex) = "FreeText"
            DecColor(mIndex) = mTempColor
            DecText(mIndex) = mTempText
        End If

    End Sub

End Class
