''' <summary>
''' Main form. Both scramble buttons save the current text to undoString before changing it, so Undo
''' restores the text as it was before the last change.
''' </summary>
Public Class Gibberish
    Dim wordListArray() As String
    ''' <summary>
    ''' CR and LF count as special characters, so a line break inside a space-separated word splits
    ''' it there and the break is put back in place.
    ''' </summary>
    Dim specialCharArray() As Char = ("`-=~!@#$%^&*()_+[]\{}|;':,./<>?""" & vbCrLf & vbCrLf).ToCharArray
    Dim wordSplitChars() As Char = {" "c}
    ''' <summary>
    ''' Space, CR and LF all separate dictionary entries, so the file may list words one per line or
    ''' several per line.
    ''' </summary>
    Dim dictSplitChars() As Char = (" " & vbCrLf & vbCrLf).ToCharArray
    Dim letterCharArray() As Char = "abcdefghijklmnopqrstuvwxyz".ToCharArray
    Dim numberCharArray() As Char = "0123456789".ToCharArray
    Dim undoString As String = String.Empty
    Dim rand As New Random

    Private Sub Gibberish_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dictFile As String = Application.StartupPath & "\dict.txt"
        Dim dictString As String = String.Empty

        ' try to open the dictionary file and create the swap words array
        If IO.File.Exists(dictFile) Then
            ' the dictionary file is here, try to open
            Try
                dictString = My.Computer.FileSystem.ReadAllText(dictFile)
                ' An Int32.MaxValue count puts no limit on the number of entries.
                ' RemoveEmptyEntries drops the empty strings that would otherwise appear between
                ' CR and LF or between repeated spaces.
                wordListArray = dictString.Split(dictSplitChars, Int32.MaxValue, StringSplitOptions.RemoveEmptyEntries)
            Catch ex As Exception
                MessageBox.Show("Can't open word dictionary. Word replacing disabled.", "File Open Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                xChangeWordsButton.Enabled = False
            End Try
        Else
            ' the dictionary file is not present
            MessageBox.Show("Can't find word dictionary. Word replacing disabled.", "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' wordListArray stays Nothing here, and SwapWord then returns every word unchanged.
            xChangeWordsButton.Enabled = False
        End If
    End Sub

    Private Sub FileLoadDictMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileLoadDictMenuItem.Click
        Dim dictFile As String
        Dim dictString As String

        ' File|New Dictionary selected, try to select a new dictionary
        If xOpenDictFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            dictFile = xOpenDictFileDialog.FileName
            dictString = String.Empty

            ' try to open the dictionary file and create the swap words array
            If IO.File.Exists(dictFile) Then
                ' the dictionary file is here, try to open
                Try
                    dictString = My.Computer.FileSystem.ReadAllText(dictFile)
                    wordListArray = dictString.Split(dictSplitChars, Int32.MaxValue, StringSplitOptions.RemoveEmptyEntries)
                    ' Re-enable the button, since an earlier failed load may have disabled it.
                    xChangeWordsButton.Enabled = True
                Catch ex As Exception
                    MessageBox.Show("Can't open word dictionary. Word replacing disabled.", "File Open Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    xChangeWordsButton.Enabled = False
                End Try
            Else
                ' the dictionary file is not present
                MessageBox.Show("Can't find word dictionary. Word replacing disabled.", "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                xChangeWordsButton.Enabled = False
            End If
        End If
    End Sub

    Private Sub FileExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub EditUndoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditUndoMenuItem.Click
        ' Only one level is kept. Undoing again shows the same saved text.
        xGibberishRTB.Text = undoString
    End Sub

    Private Sub xMakeGibberish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xMakeGibberish.Click
        Dim newString As String
        Dim swapChar As Char
        Dim origString() As Char

        ' check to see if the user has entered some text
        If Not IsFormComplete() Then
            ' Display a warning message
            MessageBox.Show("You must first enter some text.", "No Text Entered", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' init the string to hold the result
            newString = String.Empty

            ' store the original string
            undoString = xGibberishRTB.Text

            ' get the original string into a character array
            origString = xGibberishRTB.Text.ToCharArray

            For i As Integer = 0 To origString.Length - 1 ' go thru each character in the string
                swapChar = origString(i)
                ' replace this character with a random character of the same type
                swapChar = SwapCharacters(swapChar)

                ' and add it to the string
                newString &= swapChar
            Next
            ' set the text box with the new gibberish
            xGibberishRTB.Text = newString
        End If
    End Sub

    Private Sub xChangeWordsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xChangeWordsButton.Click
        Dim origText As String
        Dim word As String
        Dim newStr As String

        ' check to see if the user has entered some text
        If Not IsFormComplete() Then
            ' Display a warning message
            MessageBox.Show("You must first enter some text.", "No Text Entered", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' store the original string
            undoString = xGibberishRTB.Text

            ' initialize the string to hold the result
            newStr = Nothing

            ' Get the words of the text
            origText = xGibberishRTB.Text
            ' Splitting only on space keeps empty entries for repeated spaces. These come back
            ' unchanged from SwapWord, so the spacing between words survives the rejoin.
            For Each word In origText.Split(wordSplitChars) ' go thru each word
                If word.IndexOfAny(specialCharArray) >= 0 Then   ' does the word have a special character, if so process it
                    word = ProcessSpecialWord(word)
                Else    ' no special character, so just change it
                    word = SwapWord(word)
                End If
                ' Nothing means no piece has been added yet, so no separating space goes in front.
                ' An empty first piece still counts, so leading spaces are kept.
                If newStr Is Nothing Then  ' is this the 1st word
                    newStr = word
                Else
                    newStr &= " " & word   ' add in the white space
                End If
            Next

            ' now display the new text
            xGibberishRTB.Text = newStr

        End If
    End Sub

    Private Function ProcessSpecialWord(ByVal word As String) As String
        Dim specialChar As Char
        Dim splitWords() As String
        Dim i As Integer

        ' The text is split on the first special character in this array's order, not in the
        ' word's order. Each piece is then handled again. For example, "don't." splits on ' into
        ' "don" and "t.", and "t." splits on . into "t" and "".
        For Each specialChar In specialCharArray ' go thru the array of special characters
            If word.Contains(specialChar.ToString) Then ' if the word contains the current special char
                splitWords = SplitWord(word, specialChar)
                For i = 0 To splitWords.Length - 1   ' look for more special characters
                    If splitWords(i).IndexOfAny(specialCharArray) >= 0 Then   ' does the word have a special character, if so process it
                        splitWords(i) = ProcessSpecialWord(splitWords(i))
                    Else    ' no special character, so just change it
                        splitWords(i) = SwapWord(splitWords(i))
                    End If
                Next
                ' rejoin the words
                word = String.Join(specialChar, splitWords)
                ' Only one character is handled at this level. Any others are handled by the
                ' recursive calls on the pieces.
                Exit For
            End If

        Next

        Return word
    End Function

    ''' <summary>
    ''' Empty pieces are kept, so adjacent separators survive the Join.
    ''' </summary>
    Private Function SplitWord(ByVal word As String, ByVal splitChar As Char) As String()
        ' split the word at the separator char
        Return word.Split(splitChar)
    End Function

    Private Function SwapCharacters(ByVal character As Char) As Char
        If Char.IsUpper(character) Then    ' if Upper
            ' The upper bound of Next is exclusive, so 0 to 25 covers every letter. Any upper or
            ' lower case letter, including non-ASCII ones, is replaced by an ASCII letter.
            Return Char.ToUpper(letterCharArray(rand.Next(0, letterCharArray.Length)))  ' then pick a random upper case letter
        ElseIf Char.IsLower(character) Then
            Return letterCharArray(rand.Next(0, letterCharArray.Length))  ' pick a random letter
        ElseIf (New String(numberCharArray)).Contains(character) Then
            ' 0 to 9, one of the ten digits.
            Return numberCharArray(rand.Next(0, numberCharArray.Length))  ' pick a random number
        Else
            ' Spaces, line breaks and punctuation are left as they are, so the text keeps its
            ' layout.
            Return character  ' leave the character alone, it is a special char
        End If
    End Function

    Private Function SwapWord(ByVal origWord As String) As String
        Dim newWord As String
        Dim wordList As ArrayList
        Dim listCount As Integer
        Dim tempWord As String
        Dim wordChar As Char

        ' check to see if the word dictionary exists
        If wordListArray Is Nothing Then
            Return origWord
        Else
            ' check to see if this is white space, special character or a single character
            If origWord.IndexOfAny(specialCharArray) >= 0 OrElse origWord = String.Empty Then
                Return origWord
            ElseIf origWord.Length = 1 Then
                ' A one-character word gets a random character of the same kind instead of a
                ' dictionary word.
                wordChar = origWord(0)
                wordChar = SwapCharacters(wordChar)
                Return wordChar.ToString
            Else
                ' this is a word, lets try to change it
                wordList = New ArrayList
                newWord = String.Empty

                ' Select all of the dictionary words of the same length
                For listCount = 0 To wordListArray.Length - 1
                    ' The whole dictionary is scanned once for every word changed.
                    newWord = wordListArray(listCount)
                    ' Does this word have the same length?
                    If newWord.Length = origWord.Length Then
                        wordList.Add(newWord)
                    End If
                Next

                ' Do we have a word that would fit?
                If wordList.Count = 0 Then
                    ' no word of the right length available, return original word
                    Return origWord
                Else
                    ' yes, randomly select a word and return it, setting the proper case
                    tempWord = wordList(rand.Next(0, wordList.Count)).ToString
                    ' The dictionary word takes on the case pattern of the word it replaces.
                    Return CopyCase(origWord, tempWord)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies upper or lower case position by position. "Hello" with "world" gives "World".
    ''' Characters that are neither upper nor lower case in oldWord leave the matching character in
    ''' newWord as it is. If the lengths differ, newWord is returned unchanged.
    ''' </summary>
    Private Function CopyCase(ByVal oldWord As String, ByVal newWord As String) As String
        Dim oldWordChars() As Char
        Dim newWordChars() As Char
        Dim i As Integer

        ' check to make sure the strings are the same length
        If oldWord.Length = newWord.Length Then
            ' get the characters of the words
            oldWordChars = oldWord.ToCharArray
            newWordChars = newWord.ToCharArray

            ' Copy the case
            For i = 0 To UBound(oldWordChars)
                If Char.IsUpper(oldWordChars(i)) Then
                    newWordChars(i) = Char.ToUpper(newWordChars(i))
                ElseIf Char.IsLower(oldWordChars(i)) Then
                    newWordChars(i) = Char.ToLower(newWordChars(i))
                End If
            Next

            Return New String(newWordChars)
        Else
            Return newWord
        End If
    End Function

    ''' <summary>
    ''' Any text counts, even if it is only spaces or line breaks.
    ''' </summary>
    Private Function IsFormComplete() As Boolean
        ' Check to see if the user has entered some text to make gibberish with
        If xGibberishRTB.Text.Length < 1 Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
