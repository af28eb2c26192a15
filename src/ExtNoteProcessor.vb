' Splits a note's text into numbered child copies and merges such children back into one note.
' SplitNote cuts the text and hands each piece to AddChildToNote with a shared counter, so the
' children are numbered base, base.1, base.2 and so on. MergeNotes reverses this by joining the
' texts and restoring the bare base number. Every note produced is made through
' ExtDrariViaCharacteristic.Copy, so its other attributes come from the note it was copied from.
#Region " ExtNoteProcessor "
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ExtNoteProcessor
    ''' <summary>
    ''' Blank or whitespace-only text adds nothing and leaves index unchanged, so the numbering
    ''' counts only kept pieces. For base 7 and pieces "a", "", "b", the children are numbered "7"
    ''' and "7.1".
    ''' </summary>
    Public Shared Sub AddChildToNote(ByRef subNotes As ArrayList, ByRef referenceNote As ExtNote, ByVal newNoteText As String, ByVal baseNumber As Integer, ByRef index As Integer)
        If Not String.IsNullOrEmpty(newNoteText.Trim()) Then

            Dim newNote As ExtNote = CType(ExtDrariViaCharacteristic.Copy(referenceNote, False, False), ExtNote)
            newNote.ValueString = newNoteText
            ' Each later child sits 0.01 lower in R than the one before it, so the third kept
            ' child (index 2) gets R minus 0.02.
            newNote.R = newNote.R - 0.01 * index

            If index = 0 Then
                newNote.AttributeNumber = baseNumber.ToString()
            Else
                newNote.AttributeNumber = baseNumber.ToString() & "." & index.ToString()
            End If

            subNotes.Add(newNote)
            index += 1
        End If
    End Sub

    ''' <summary>
    ''' Cuts the note's text at each line break, or, when splitCriteria is given, at each match of
    ''' it as a regular expression. Each non-blank piece becomes a copy of the note, numbered from
    ''' the first number of its AttributeNumber as AddChildToNote does.
    ''' </summary>
    Public Shared Function SplitNote(ByRef note As ExtNote, ByVal splitCriteria As String) As ArrayList
        Dim subNotes As New ArrayList
        Dim pieces() As String
        If String.IsNullOrEmpty(splitCriteria) Then
            pieces = note.ValueString.Split(New String() {ControlChars.CrLf, ControlChars.Lf, ControlChars.Cr}, StringSplitOptions.None)
        Else
            pieces = System.Text.RegularExpressions.Regex.Split(note.ValueString, splitCriteria)
        End If

        ' Only the first number part is kept, so splitting a note numbered 7.3 gives children
        ' numbered from 7.
        Dim baseNumber As Integer = ExtCommonModule.ParseNumberPartsFromString(note.AttributeNumber)(0)
        Dim index As Integer = 0
        For Each piece As String In pieces
            AddChildToNote(subNotes, note, piece, baseNumber, index)
        Next
        Return subNotes
    End Function

    Public Shared Function MergeNotes(ByRef subNotes As ArrayList) As ExtNote
        Dim ReturnNote As ExtNote = Nothing

        ' A missing or empty list returns Nothing. Otherwise every field except the text and
        ' number, R included, comes from the first child.
        If Not subNotes Is Nothing AndAlso subNotes.Count > 0 Then
            ReturnNote = CType(ExtDrariViaCharacteristic.Copy(subNotes.Item(0), False, False), ExtNote)
            Dim numberParts() As Integer = ExtCommonModule.ParseNumberPartsFromString(ReturnNote.AttributeNumber)
            Dim newText As New System.Text.StringBuilder(ReturnNote.ValueString)


            For i As Integer = 1 To subNotes.Count - 1
                Dim note As ExtNote = CType(ExtDrariViaCharacteristic.Copy(subNotes.Item(i), False, False), ExtNote)
                newText.AppendLine()
                newText.Append(note.ValueString)
            Next

            ReturnNote.ValueString = newText.ToString()
            ' Drops any suffix, so a first child numbered 7.1 yields a merged note numbered 7.
            ReturnNote.AttributeNumber = numberParts(0).ToString()
        End If

        Return ReturnNote
    End Function


End Class
#End Region
