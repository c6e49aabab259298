''' <summary>
''' The demo program, through a Form1 that is created and shown as the program starts it.
''' </summary>
Public Class Form1Tests

    Private Shared Function Shown() As WindowsApplication1.Form1
        Dim f As New WindowsApplication1.Form1
        ' As in Place above, the form is shown and its messages are pumped so that the initial
        ' focus is set before any assertion.
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Copied(ByVal button As Button, ByVal box As clsByteTextBox) As String
        ' The click handler rewrites the box's text; the text is read back after the click.
        button.PerformClick()
        Return box.Text
    End Function

    <Fact>
    Public Sub StartOpensTheGroupsWithTrueSelectedAndFocusOnA0()
        Using f = Shown()
            Assert.Equal("カスタムテキストボックス(clsByteTextBox.DLL)のテスト", f.Text)
            For Each description In {f.Label1, f.Label4, f.Label8}
                Assert.NotEqual("", description.Text)
            Next
            For Each combo In {f.cboA, f.cboB, f.cboC}
                ' The items are Boolean objects, True then False, and the first item is expected
                ' to be selected.
                Assert.Equal(New Object() {True, False}, combo.Items.Cast(Of Object).ToArray())
                Assert.Equal("True", combo.Text)
            Next
            Assert.True(f.txtA0.Focused)
            Assert.Equal(Color.Yellow, f.txtA0.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub GroupACopyButtonsCutToTenBytes()
        Using f = Shown()
            Assert.Equal("1234567890", Copied(f.btnA1, f.txtA0))
            ' Five 2-byte characters fill exactly 10 bytes.
            Assert.Equal("サンプルで", Copied(f.btnA2, f.txtA0))
            ' Nine 1-byte characters are kept; the test expects nothing more to fit in the last
            ' byte.
            Assert.Equal("123456789", Copied(f.btnA3, f.txtA0))
        End Using
    End Sub

    <Fact>
    Public Sub GroupBCopyButtonsCountLineBreaksAsBytes()
        Using f = Shown()
            ' CRLF counts as 2 bytes: 5 + 2 + 3 = 10.
            Assert.Equal("12345" & vbCrLf & "678", Copied(f.btnB1, f.txtB0))
            ' 8 bytes of text plus 2 for the CRLF.
            Assert.Equal("サンプル" & vbCrLf, Copied(f.btnB2, f.txtB0))
            Assert.Equal("12345678" & vbCrLf, Copied(f.btnB3, f.txtB0))
        End Using
    End Sub

    <Fact>
    Public Sub GroupCCopyButtonsStripLineBreaksFirst()
        Using f = Shown()
            Assert.Equal("1234567890", Copied(f.btnC1, f.txtC0))
            Assert.Equal("サンプルで", Copied(f.btnC2, f.txtC0))
            Assert.Equal("123456789", Copied(f.btnC3, f.txtC0))
        End Using
    End Sub

    <Fact>
    Public Sub EnabledButtonsApplyTheGroupComboOnClickOnly()
        Using f = Shown()
            ' Each tuple holds a combo, its button, its box and the colour the box is expected to
            ' show while disabled.
            For Each g In {(f.cboA, f.btnA4, f.txtA0, SystemColors.Control), (f.cboB, f.btnB4, f.txtB0, Color.Gray), (f.cboC, f.btnC4, f.txtC0, Color.Gray)}
                g.Item1.SelectedIndex = 1
                ' Changing the combo alone does not touch the box; only the button click applies
                ' it.
                Assert.True(g.Item3.Enabled)
                g.Item2.PerformClick()
                Assert.False(g.Item3.Enabled)
                Assert.Equal(g.Item4, g.Item3.BackColor)
                g.Item1.SelectedIndex = 0
                g.Item2.PerformClick()
                Assert.True(g.Item3.Enabled)
                ' Once re-enabled, the box shows Pink, the colour it has while it does not hold
                ' focus.
                Assert.Equal(Color.Pink, g.Item3.BackColor)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub EndButtonClosesTheForm()
        Dim f = Shown()
        f.btnSampleEnd.PerformClick()
        ' The form was opened with Show rather than ShowDialog, so closing it also disposes it.
        Assert.True(f.IsDisposed)
    End Sub

End Class
