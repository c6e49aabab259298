''' <summary>
''' Form with three matching groups of text boxes, A, B and C, each with a target box (txt?0), three
''' source boxes and four buttons. The first three buttons of a group copy one source box's text
''' into that group's target, replacing what it held. The fourth button enables or disables the
''' target from a True/False combo box. The load handler must fill and select those combo boxes
''' before any of the enable buttons can read them.
''' </summary>
Public Class Form1
    '---------------------------------------------------------------------------
    'フォームロード時の処理
    '---------------------------------------------------------------------------
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clearing first means the combo box always holds exactly two items, index 0 for True and
        ' index 1 for False.
        cboA.Items.Clear()
        cboA.Items.Add("True")
        ' The string item is swapped for a Boolean, so the item stored is the value True while the
        ' list still shows the text "True"; the enable buttons later convert this item back to
        ' Boolean.
        cboA.Items(0) = True
        cboA.Items.Add("False")
        cboA.Items(1) = False
        ' Selecting index 0 starts the combo on True, so each target begins matching an enabled
        ' state and SelectedIndex is not -1 when an enable button reads the item.
        cboA.SelectedIndex = 0

        cboB.Items.Clear()
        cboB.Items.Add("True")
        cboB.Items(0) = True
        cboB.Items.Add("False")
        cboB.Items(1) = False
        cboB.SelectedIndex = 0

        cboC.Items.Clear()
        cboC.Items.Add("True")
        cboC.Items(0) = True
        cboC.Items.Add("False")
        cboC.Items(1) = False
        cboC.SelectedIndex = 0
    End Sub

    Private Sub btnSampleEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSampleEnd.Click
        ' Close raises the form's closing events first; Dispose then releases the form and its
        ' controls, so the form must not be used after this handler.
        Me.Close()
        Me.Dispose()
    End Sub


    '---------------------------------------------------------------------------
    'Aテキストボックスコントロール用ボタン押下処理
    '---------------------------------------------------------------------------
    ' ==== [↓]ボタン =========================================================
    Private Sub btnA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA1.Click
        ' Assigning Text works even while txtA0 is disabled, so a copy can be made before or after
        ' the enable button is used.
        txtA0.Text = txtA1.Text
    End Sub
    ' ==== [↓]ボタン =========================================================
    Private Sub btnA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA2.Click
        txtA0.Text = txtA2.Text
    End Sub
    ' ==== [↓]ボタン =========================================================
    Private Sub btnA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA3.Click
        txtA0.Text = txtA3.Text
    End Sub
    ' ==== 設定[↓]ボタン =====================================================
    Private Sub btnA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA4.Click
        ' With index 1 selected the stored item is False, so txtA0 turns grey and stops taking
        ' user input until True is applied again.
        txtA0.Enabled() = CType(cboA.Items(cboA.SelectedIndex), Boolean)
    End Sub

    '---------------------------------------------------------------------------
    'Bテキストボックスコントロール用ボタン押下処理
    '---------------------------------------------------------------------------
    ' ==== [↓]ボタン =========================================================
    Private Sub btnB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB1.Click
        txtB0.Text = txtB1.Text
    End Sub
    ' ==== [↓]ボタン =========================================================
    Private Sub btnB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB2.Click
        txtB0.Text = txtB2.Text
    End Sub
    ' ==== [↓]ボタン =========================================================
    Private Sub btnB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB3.Click
        txtB0.Text = txtB3.Text
    End Sub
    ' ==== 設定[↓]ボタン =====================================================
    Private Sub btnB4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB4.Click
        ' Same as the A group: the Boolean item at the selected index of cboB sets whether txtB0
        ' accepts input.
        txtB0.Enabled() = CType(cboB.Items(cboB.SelectedIndex), Boolean)
    End Sub

    '---------------------------------------------------------------------------
    'Cテキストボックスコントロール用ボタン押下処理
    '---------------------------------------------------------------------------
    ' ==== [↓]ボタン =========================================================
    Private Sub btnC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC1.Click
        txtC0.Text = txtC1.Text
    End Sub
    ' ==== [↓]ボタン =========================================================
    Private Sub btnC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC2.Click
        txtC0.Text = txtC2.Text
    End Sub
    ' ==== [↓]ボタン =========================================================
    Private Sub btnC3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC3.Click
        ' Copies the third C source box into txtC0, replacing its current text.
        txtC0.Text = txtC3.Text
    End Sub
    ' ==== 設定[↓]ボタン =====================================================
    Private Sub btnC4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC4.Click
        txtC0.Enabled() = CType(cboB.Items(cboC.SelectedIndex), Boolean)
    End Sub
End Class
