''' <summary>
''' A clsByteTextBox that takes keys and clipboard messages the way Windows hands them to it.
''' </summary>
Public Class Box
    Inherits clsByteTextBox

    ''' <summary>
    ''' Window message numbers as Windows defines them; WM_CHAR carries one UTF-16 code unit in
    ''' wParam, and the copy and paste messages carry no parameters.
    ''' </summary>
    Public Const WM_CHAR As Integer = &H102
    Public Const WM_COPY As Integer = &H301
    Public Const WM_PASTE As Integer = &H302

    Public Sub Send(ByVal msg As Integer, Optional ByVal wParam As Integer = 0, Optional ByVal lParam As Integer = 0)
        ' Reading Handle creates the window if it does not exist yet, so Send also works on a box
        ' that has not been shown.
        Dim m As Message = Message.Create(Handle, msg, New IntPtr(wParam), New IntPtr(lParam))
        ' WndProc is called directly rather than posted, so the box has handled the message before
        ' Send returns and a test can assert straight after it.
        WndProc(m)
    End Sub

    Public Sub Type(ByVal s As String)
        For Each c As Char In s
            ' Each character goes through the box's own character handling, so the byte limit and
            ' the input rules apply one character at a time.
            Send(WM_CHAR, AscW(c))
        Next
    End Sub

    Public Sub Key(ByVal keyData As Keys)
        ' OnKeyDown is raised directly, so only the box's key-down handling runs; no WM_CHAR
        ' follows, which is why tests send one separately when they need it.
        OnKeyDown(New KeyEventArgs(keyData))
    End Sub
End Class

''' <summary>
''' A form that takes WM_ACTIVATE the way Windows hands it to a form that is activated or left.
''' </summary>
Public Class Host
    Inherits Form

    Public Sub Activation(ByVal active As Boolean)
        ' Message &H6 is WM_ACTIVATE; a wParam of 1 is WA_ACTIVE and 0 is WA_INACTIVE, and lParam
        ' is the other window's handle, left as zero here.
        Dim m As Message = Message.Create(Handle, &H6, New IntPtr(If(active, 1, 0)), IntPtr.Zero)
        WndProc(m)
    End Sub
End Class

''' <summary>
''' The control's rules, through clsByteTextBox boxes placed on a shown form.
''' </summary>
Public Class ByteTextBoxTests

    Private Shared Function Place(ByVal ParamArray boxes() As Box) As Host
        Dim f As New Host
        For i = 0 To boxes.Length - 1
            ' Each box sits 60 pixels below the previous one, so the boxes do not overlap and a
            ' click at a small offset lands on the intended box.
            boxes(i).Top = i * 60
            f.Controls.Add(boxes(i))
        Next
        ' The form is shown and its pending messages are pumped before any assertion, so handles
        ' exist and the first box has taken focus; the caller disposes the Host, which also
        ' disposes every box on it.
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub TypingStopsAtMaxLengthBytes()
        Dim b As New Box With {.MaxLength = 10}
        Using Place(b)
            b.Type("abc")
            ' The box counts bytes. "abc" uses 3 of the 10 bytes, so only "1234567" of the second
            ' string fits and the remaining characters are dropped.
            b.Type("1234567890")
            Assert.Equal("abc1234567", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypingCountsTheReplacedSelectionAsFreed()
        Dim b As New Box With {.MaxLength = 10}
        Using Place(b)
            b.Type("abcdefghij")
            b.Select(0, 1)
            ' The text already fills 10 bytes. Replacing a 1-byte selection frees 1 byte, giving 9
            ' + 2 = 11, so the 2-byte character is refused.
            b.Type("漢")
            Assert.Equal("abcdefghij", b.Text)
            b.Select(0, 2)
            ' A 2-byte selection frees 2 bytes, giving 8 + 2 = 10, so the character replaces "ab".
            b.Type("漢")
            Assert.Equal("漢cdefghij", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TextFromCodeIsCutWithoutSplittingADoubleByteCharacter()
        Dim b As New Box With {.MaxLength = 5}
        Using Place(b)
            b.Text = "AB漢字"
            ' "AB漢字" is 6 bytes. The cut at 5 bytes would fall inside 字, so that character is
            ' dropped whole, leaving 4 bytes.
            Assert.Equal("AB漢", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TextFromCodeKeepsACutOnACharacterBoundaryAndIgnoresMaxLengthZero()
        Dim b As New Box With {.MaxLength = 6}
        Using Place(b)
            b.Text = "AB漢字C"
            ' "AB漢字C" is 7 bytes; the cut at 6 bytes falls right after 字, so only "C" is lost.
            Assert.Equal("AB漢字", b.Text)
            b.MaxLength = 0
            ' With MaxLength 0, the test expects this assignment to leave the earlier text
            ' unchanged.
            b.Text = "xyz"
            Assert.Equal("AB漢字", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FocusPaintsAndSelectsAllOnEnterAndOnTheFirstClick()
        Dim other As New Box
        Dim b As New Box With {.GotFocusAllSelect = True, .GotFocusBackColor = Color.Yellow, .LostFocusBackColor = Color.Pink}
        Using Place(other, b)
            b.Text = "hello"
            b.Select()
            Assert.Equal(Color.Yellow, b.BackColor)
            Assert.Equal(5, b.SelectionLength)
            b.Select(2, 0)
            ' lParam packs y in the high word and x in the low word; wParam 1 is MK_LBUTTON,
            ' meaning the left button is down.
            b.Send(&H201, 1, &H50005) ' WM_LBUTTONDOWN at (5, 5)
            ' The first click after focus arrives should select all again, overriding the caret
            ' that Select(2, 0) set.
            Assert.Equal(5, b.SelectionLength)
            other.Select()
            Assert.Equal(Color.Pink, b.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub FormDeactivateAndActivatedKeepAndBringBackTheFocusColour()
        Dim b As New Box With {.Name = "b", .GotFocusBackColor = Color.Yellow, .LostFocusBackColor = Color.Pink}
        Using f = Place(New Box With {.Name = "other"}, b)
            f.Activation(True)
            b.Select()
            ' Deactivating the form keeps focus on the box but shows the lost-focus colour;
            ' activating it again restores the focus colour.
            f.Activation(False)
            Assert.True(b.Focused)
            Assert.Equal(Color.Pink, b.BackColor)
            f.Activation(True)
            Assert.Equal(Color.Yellow, b.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub ADialogClosedAfterShowDialogShowsAgainAndKeepsItsRules()
        Dim b As New Box With {.InputType = clsByteTextBox.enmInputType.Number}
        ' The timer ticks on the UI thread inside each modal loop. Setting DialogResult ends
        ' ShowDialog and hides the form without disposing it, so it can be shown a second time.
        Using f As New Host, t As New Timer With {.Interval = 100}
            f.Controls.Add(b)
            AddHandler t.Tick, Sub()
                                   ' Number mode drops "a", and this handler runs once per dialog,
                                   ' so the two showings together leave "11".
                                   b.Type("a1")
                                   f.DialogResult = DialogResult.OK
                               End Sub
            t.Start()
            f.ShowDialog()
            f.ShowDialog()
            Assert.Equal("11", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnterMovesOnCtrlASelectsAllAndTypedLineBreaksAreStripped()
        Dim a As New Box With {.EnterKeyNextControlFocus = True}
        Dim b As New Box
        Dim c As New Box With {.Multiline = True, .AcceptsReturn = True, .MultilineNotCrLf = True}
        Using Place(a, b, c)
            a.Select()
            a.Key(Keys.Enter)
            Assert.True(b.Focused)
            c.Type("ab")
            ' The Enter key-down and the carriage-return character are both expected to add no
            ' line break, because MultilineNotCrLf is set.
            c.Key(Keys.Enter)
            c.Send(Box.WM_CHAR, 13)
            c.Type("c")
            Assert.Equal("abc", c.Text)
            c.Key(Keys.Control Or Keys.A)
            Assert.Equal(3, c.SelectionLength)
        End Using
    End Sub

    <Fact>
    Public Sub ShiftEnterMovesBackAndEnterStripsLineBreaksWhereFocusStays()
        Dim a As New Box With {.CtrlAKeyAllSelect = False, .Text = "abc"}
        Dim b As New Box With {.EnterKeyNextControlFocus = True, .Multiline = True, .AcceptsReturn = True, .MultilineNotCrLf = True}
        ' c is given a CRLF in its text before MultilineNotCrLf is switched on below.
        Dim c As New Box With {.EnterKeyNextControlFocus = True, .Multiline = True, .Text = "x" & vbCrLf & "y"}
        Using Place(a, b, c)
            b.Select()
            b.Key(Keys.Enter Or Keys.Shift)
            Assert.True(a.Focused)
            a.Select(1, 0)
            a.Key(Keys.Control Or Keys.A)
            ' With CtrlAKeyAllSelect off, Ctrl+A leaves the caret at 1 with nothing selected.
            Assert.Equal(0, a.SelectionLength)
            c.MultilineNotCrLf = True
            c.Select()
            c.Key(Keys.Enter)
            ' Although EnterKeyNextControlFocus is set, the test expects c to keep focus while
            ' Enter removes the line break already in its text.
            Assert.True(c.Focused)
            Assert.Equal("xy", c.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyTakesTheSelectionAndPasteInsertsWhatFits()
        Dim b As New Box With {.MaxLength = 10, .Text = "漢字abcd"}
        Using Place(b)
            ' Select uses character positions: positions 2 and 3 are "ab", after the two 2-byte
            ' characters.
            b.Select(2, 2)
            b.Send(Box.WM_COPY)
            Assert.Equal("ab", Clipboard.GetText())
            Clipboard.SetText("wxyz")
            b.Select(6, 0)
            b.Send(Box.WM_PASTE)
            ' "漢字abcd" is 8 bytes, so 2 bytes are free and only "wx" of the clipboard text is
            ' inserted.
            Assert.Equal("漢字abcdwx", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PasteCountsTheSelectionAsFreedAndKeepsItWhenThereIsNoRoom()
        Dim b As New Box With {.MaxLength = 10, .Text = "漢字abcdef"}
        Using Place(b)
            Clipboard.SetText("wxyz")
            b.Select(2, 0)
            b.Send(Box.WM_PASTE)
            ' The text is already at the 10-byte limit and nothing is selected, so the paste is
            ' refused and the caret stays where it was.
            Assert.Equal("漢字abcdef", b.Text)
            Assert.Equal(2, b.SelectionStart)
            b.Select(2, 1)
            b.Send(Box.WM_PASTE)
            ' The 1-byte selection "a" frees exactly room for "w".
            Assert.Equal("漢字wbcdef", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PasteStripsLineBreaksAndTheRulesThatBlockCopyAndPaste()
        Dim lines As New Box With {.MaxLength = 2, .Multiline = True, .MultilineNotCrLf = True}
        Dim blocked As New Box With {.TextCopyEnabled = False, .TextPasteEnabled = False, .Text = "abc"}
        Dim number As New Box With {.InputType = clsByteTextBox.enmInputType.Number}
        Using Place(lines, blocked, number)
            Clipboard.SetText("1" & vbCrLf & "2")
            lines.Send(Box.WM_PASTE)
            ' The line break is stripped before counting, so "12" fits into 2 bytes.
            Assert.Equal("12", lines.Text)
            blocked.Send(Box.WM_PASTE)
            Assert.Equal("abc", blocked.Text)
            number.Send(Box.WM_PASTE)
            ' The whole paste is refused rather than filtered down to its digits.
            Assert.Equal("", number.Text)
            blocked.SelectAll()
            blocked.Send(Box.WM_COPY)
            ' With copying disabled, the clipboard still holds the earlier text.
            Assert.Equal("1" & vbCrLf & "2", Clipboard.GetText())
            Clipboard.SetText("3.5")
            number.Send(Box.WM_PASTE)
            Assert.Equal("3.5", number.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NumberModeTakesDigitsOneDotAndALeadingMinus()
        Dim b As New Box With {.InputType = clsByteTextBox.enmInputType.Number}
        Using Place(b)
            b.Type("-1a2.3.-4")
            ' "a" is dropped, the second "." is dropped because a dot already exists, and a "-"
            ' anywhere after the start is dropped.
            Assert.Equal("-12.34", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NumberModeTakesMinusAtTheStartOnlyWhenTheTextHasNone()
        Dim b As New Box With {.InputType = clsByteTextBox.enmInputType.Number}
        Using Place(b)
            b.Type("5")
            b.Select(0, 0)
            b.Type("-")
            Assert.Equal("-5", b.Text)
            b.Select(0, 0)
            b.Type("-")
            Assert.Equal("-5", b.Text)
            b.Select(2, 0)
            ' vbBack is sent as character 8 and deletes the "5" before the caret.
            b.Type(vbBack)
            Assert.Equal("-", b.Text)
        End Using
    End Sub

    <Fact>
    Public Sub VersionIsMajorMinorBuildRevision()
        Dim b As New Box
        Using Place(b)
            Dim v = GetType(clsByteTextBox).Assembly.GetName().Version
            ' The expected string is the assembly version's four fields joined by dots.
            Assert.Equal(v.Major & "." & v.Minor & "." & v.Build & "." & v.Revision, b.Version)
        End Using
    End Sub

End Class
