''' <summary>
''' Each test works a shown Gibberish window through its own controls, as a user would. The form's
''' start loads dict.txt from the test's output folder, where the project reference copies it.
''' </summary>
Public Class GibberishTests
    ''' <summary>
    ''' Splitting with a null separator array splits on any whitespace, and RemoveEmptyEntries drops
    ''' the blanks left by runs of spaces or line breaks, so this holds one entry per word for the
    ''' dictionary check below.
    ''' </summary>
    Private Shared ReadOnly dictWords() As String = IO.File.ReadAllText(IO.Path.Combine(AppContext.BaseDirectory, "dict.txt")).Split(CType(Nothing, Char()), StringSplitOptions.RemoveEmptyEntries)

    Private Shared Function ShownForm() As Gibberish
        Dim form As New Gibberish
        ' Show raises the form's Load event, so the dictionary is loaded before any button is
        ' clicked.
        form.Show()
        Return form
    End Function

    Private Shared Function TextBox(ByVal form As Gibberish) As RichTextBox
        ' Controls looks up a control by its Name among the form's direct children; a wrong name
        ' yields Nothing, and the caller then fails with a null reference.
        Return CType(form.Controls("xGibberishRTB"), RichTextBox)
    End Function

    Private Shared Sub ClickButton(ByVal form As Gibberish, ByVal name As String)
        CType(form.Controls(name), Button).PerformClick()
    End Sub

    Private Shared Sub ClickMenu(ByVal form As Gibberish, ByVal menu As String, ByVal item As String)
        CType(form.MainMenuStrip.Items(menu), ToolStripMenuItem).DropDownItems(item).PerformClick()
    End Sub

    ''' <summary>
    ''' A message box or the open dialog blocks until answered, so a timer answers the next one.
    ''' </summary>
    Private Shared Sub AnswerDialog(ByVal answer As Action(Of Form))
        ' A Windows Forms timer ticks through the message loop, which the modal dialog keeps
        ' pumping, so the handler runs while the click that opened the dialog is still blocked.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f IsNot Gibberish)
                                   If dialog IsNot Nothing Then
                                       ' Disposing the timer before answering stops later ticks
                                       ' from answering a second dialog.
                                       timer.Dispose()
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub ProgramStartKeepsWindowRunning()
        ' The test passes only if the program is still running after five seconds; Kill ensures it
        ' does not outlive the test.
        Using program As Process = Process.Start("mono", """" & IO.Path.Combine(AppContext.BaseDirectory, "TurnToGibberish.exe") & """")
            Dim exited As Boolean = program.WaitForExit(5000)
            If Not exited Then program.Kill()
            Assert.False(exited)
        End Using
    End Sub

    <Fact>
    Public Sub MakeGibberishSwapsLettersAndDigitsByKind()
        ' Letters, digits and other characters each map to a class, so "Hello, World 2026!"
        ' becomes "Aaaaa, Aaaaa 0000!". Equal class sequences mean case, digits, spaces,
        ' punctuation and the line break all kept their places.
        Dim kind As Func(Of Char, String) = Function(c) If(Char.IsUpper(c), "A", If(Char.IsLower(c), "a", If(Char.IsDigit(c), "0", c.ToString)))
        Dim before As String = "Hello, World 2026!" & vbLf & "ok?"
        Using form As Gibberish = ShownForm()
            TextBox(form).Text = before
            ClickButton(form, "xMakeGibberish")
            Dim after As String = TextBox(form).Text
            Assert.NotEqual(before, after)
            Assert.Equal(before.Select(kind), after.Select(kind))
        End Using
    End Sub

    <Fact>
    Public Sub ChangeWordsUsesDictionaryWordsKeepingCaseAndPunctuation()
        Using form As Gibberish = ShownForm()
            TextBox(form).Text = "  Hello world,  I don't." & vbLf & "extraordinarily"
            ClickButton(form, "xChangeWordsButton")
            ' The pattern keeps the double spaces, comma, apostrophe and period, and requires each
            ' replaced word to have its original length and capitalization. "I" may become any
            ' capital letter, and "extraordinarily" must be unchanged.
            Dim result As Match = Regex.Match(TextBox(form).Text, "^  ([A-Z][a-z]{4}) ([a-z]{5}),  [A-Z] ([a-z]{3})'[a-z]\.\nextraordinarily$")
            Assert.True(result.Success, TextBox(form).Text)
            ' The first word is lowercased because it was capitalized and dictWords is checked
            ' case-sensitively.
            For Each word As String In {result.Groups(1).Value.ToLower, result.Groups(2).Value, result.Groups(3).Value}
                Assert.Contains(word, dictWords)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LoadDictionaryChangesTheWordsChosen()
        Dim dictFile As String = IO.Path.GetTempFileName()
        ' CRLF and a space both separate words here, giving three five-letter words to match
        ' "Hello" and "there".
        IO.File.WriteAllText(dictFile, "zebra" & vbCrLf & "zesty quick")
        Using form As Gibberish = ShownForm()
            ' The answer is queued before the menu click because the click blocks inside the open
            ' dialog. The editable combo box is the file name field; the DropDownList one is
            ' skipped.
            AnswerDialog(Sub(dialog)
                             dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = dictFile
                             dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                         End Sub)
            ClickMenu(form, "FileMenu", "FileLoadDictMenuItem")
            TextBox(form).Text = "Hello there"
            ClickButton(form, "xChangeWordsButton")
            Assert.Matches("^(Zebra|Zesty|Quick) (zebra|zesty|quick)$", TextBox(form).Text)
        End Using
        ' The file is deleted only after the form is disposed, and is left behind if an assertion
        ' throws.
        IO.File.Delete(dictFile)
    End Sub

    <Fact>
    Public Sub UndoBringsBackTextFromBeforeLastChange()
        Using form As Gibberish = ShownForm()
            TextBox(form).Text = "Some text 123"
            ClickButton(form, "xMakeGibberish")
            ClickMenu(form, "EditMenu", "EditUndoMenuItem")
            Assert.Equal("Some text 123", TextBox(form).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' There is no Using block because closing a shown, non-modal form disposes it, and that is
        ' what the assertion checks.
        Dim form As Gibberish = ShownForm()
        ClickMenu(form, "FileMenu", "FileExitMenuItem")
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub EmptyTextGetsWarningAndStaysEmpty()
        ' The tick handler sets this from the dialog's caption before the button click returns.
        Dim title As String = Nothing
        Using form As Gibberish = ShownForm()
            AnswerDialog(Sub(dialog)
                             title = dialog.Text
                             dialog.Close()
                         End Sub)
            ClickButton(form, "xMakeGibberish")
            Assert.Equal("No Text Entered", title)
            Assert.Equal(String.Empty, TextBox(form).Text)
        End Using
    End Sub
End Class
