' A TextBox that limits its text by Shift_JIS byte count rather than by character count. The limit
' is applied at four points: typed characters are checked in WndProc through OnChar, pastes are
' trimmed in OnPaste, assignments to Text are cut by GetRestrictedString, and OnTextChanged
' deletes characters before the caret for anything that still gets through. The box also changes
' its background colour on focus and enable changes, selects all text on focus or Ctrl+A, moves
' focus on Enter, strips line breaks, filters numeric input, and can block copy and paste.
' OnKeyDown passes flags to the OnKeyPress that follows it. The parent form's Activated and
' Deactivate events are hooked on Enter, so the focus colour follows the box when the window loses
' and regains activation.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Text

Namespace Cynenia.CustomControl
    Public Class clsByteTextBox
        Inherits System.Windows.Forms.TextBox

        ''' <summary>
        ''' Byte limit used by the Text setter and OnTextChanged. The constructor sets it to 32767,
        ''' and the MaxLength setter keeps it equal to MyBase.MaxLength.
        ''' </summary>
        Private m_MaxLength_B As Integer

        Public Enum enmInputType As Short
            ''' <summary>
            ''' 数値入力モード
            ''' </summary>
            Number = 0

            ''' <summary>
            ''' テキスト入力モード
            ''' </summary>
            Text = 1

            ''' <summary>
            ''' SBCS入力モード
            ''' </summary>
            SBCS = 2
        End Enum

#Region "メンバー変数"
        ''' <summary>
        ''' Set around OnTextChanged's own deletions. While it is True, the Text setter stores the
        ''' value as it is, without trimming.
        ''' </summary>
        Private m_SELF_CHANGED As Boolean = False
        ''' <summary>
        ''' Set by OnKeyDown (and by the Text setter when stripping line breaks) when it has already
        ''' acted on Enter. The next OnKeyPress then marks the key press handled and clears the
        ''' flag.
        ''' </summary>
        Private m_SELF_E_CHANGED As Boolean

        'TextBoxコントロールの属性値
        Private components As System.ComponentModel.Container

        ''' <summary>
        ''' Each p-prefixed field below stores one of the custom properties.
        ''' </summary>
        Private pGotFocusAllSelect As Boolean
        Private pGotFocusBackColor As System.Drawing.Color
        Private pLostFocusBackColor As System.Drawing.Color
        Private pEnterKeyNextControlFocus As Boolean = False
        Private pCtrlAKeyAllSelect As Boolean = True
        Private pMultilineNotCrLf As Boolean = False
        Private pEnabledFalseBackColor As System.Drawing.Color

        ''フォーカスをもっているかどうか
        Private pFocused As Boolean = False

        ''' <summary>
        ''' Name of the form's active control, recorded when the form deactivated while this box had
        ''' focus. An empty string means there is nothing to restore.
        ''' </summary>
        Private m_FORM_TXT_FOCUSED_NAME As String = ""

        Private pInputType As enmInputType = enmInputType.Text

        ''' <summary>
        ''' True only while the key being processed is Ctrl+V or Ctrl+C. Numeric mode in OnKeyPress
        ''' lets these control characters through.
        ''' </summary>
        Private _TextCopyEnabled_KeyCode As Boolean = False
        Private _TextPasteEnabled_KeyCode As Boolean = False

        ''' <summary>
        ''' When False, copy (and cut, in WndProc) is refused. TextPasteEnabled does the same for
        ''' paste.
        ''' </summary>
        Private pTextCopyEnabled As Boolean = True
        Private pTextPasteEnabled As Boolean = True

        ''' <summary>
        ''' Form that owns the box. Its Activated, Deactivate and FormClosed handlers are attached
        ''' by hand in OnEnter.
        ''' </summary>
        Private WithEvents L_eveFORM_ACTIVE As System.Windows.Forms.Form
#End Region

        Protected Overrides Sub InitLayout()
            MyBase.InitLayout()
            ' FindForm returns Nothing when the box is not yet on a form. OnEnter then looks the
            ' form up again.
            L_eveFORM_ACTIVE = Me.FindForm()
        End Sub

        ''' <summary>
        ''' Wires the handlers to the control's own events instead of overriding the base On
        ''' methods. This is why ParentForm_FormClosed can detach them again.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            On Error Resume Next

            components = New System.ComponentModel.Container
            m_MaxLength_B = 32767

            AddHandler Me.TextChanged, AddressOf Me.OnTextChanged
            AddHandler Me.Enter, AddressOf Me.OnEnter
            AddHandler Me.GotFocus, AddressOf Me.OnGotFocus
            AddHandler Me.Leave, AddressOf Me.OnLeave
            AddHandler Me.LostFocus, AddressOf Me.OnLostFocus
            AddHandler Me.MouseDown, AddressOf Me.OnMouseDown
            AddHandler Me.KeyDown, AddressOf Me.OnKeyDown
            AddHandler Me.KeyPress, AddressOf Me.OnKeyPress
            AddHandler Me.EnabledChanged, AddressOf Me.OnEnabledChanged

            pGotFocusBackColor = Color.White
            ' Captures the BackColor at construction time. Leave, LostFocus and re-enabling all
            ' restore this colour.
            pLostFocusBackColor = Me.BackColor
            pEnabledFalseBackColor = Color.Gray
            On Error GoTo 0
        End Sub

#Region "カスタムプロパティ"
        ''' <summary>
        ''' バージョンを取得します
        ''' </summary>
        <Category("カスタム"), Description("バージョンを取得します"), RefreshProperties(RefreshProperties.Repaint)> _
        Public ReadOnly Property Version() As String
            Get
                ' Builds "Major.Minor.Build.MinorRevision" from My.Application.Info.Version. Any
                ' error leaves the string built so far.
                On Error Resume Next
                Dim sRtn As String = ""
                sRtn = sRtn & My.Application.Info.Version.Major.ToString & "."
                sRtn = sRtn & My.Application.Info.Version.Minor.ToString & "."
                sRtn = sRtn & My.Application.Info.Version.Build.ToString & "."
                sRtn = sRtn & My.Application.Info.Version.MinorRevision
                Return sRtn
                On Error GoTo 0
            End Get
        End Property

        ''' <summary>
        ''' 最大文字バイト数を指定します。
        ''' </summary>
        <Category("カスタム"), Description("最大文字バイト数を指定します。"), RefreshProperties(RefreshProperties.Repaint)> _
        Public Overrides Property MaxLength() As Integer
            Get
                ' The getter reports the base limit. The setter stores the same number as the byte
                ' limit, so MaxLength means bytes for OnChar and OnPaste.
                On Error Resume Next
                Return MyBase.MaxLength
                On Error GoTo 0
            End Get
            Set(ByVal value As Integer)
                On Error Resume Next
                m_MaxLength_B = value
                MyBase.MaxLength = m_MaxLength_B
                On Error GoTo 0
            End Set
        End Property

        ''' <summary>
        ''' フォーカスを取得したときにテキスト全てを選択(未選択)状態にします。
        ''' </summary>
        <Category("カスタム"), Description("フォーカスを取得したときにテキスト全てを選択(未選択)状態にします。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(False)> _
        Public Overridable Property GotFocusAllSelect() As Boolean
            Get
                On Error Resume Next
                Return pGotFocusAllSelect
                On Error GoTo 0
            End Get
            Set(ByVal value As Boolean)
                On Error Resume Next
                pGotFocusAllSelect = value
                On Error GoTo 0
            End Set
        End Property

        ''' <summary>
        ''' フォーカスを取得したときの背景色。
        ''' </summary>
        <Category("カスタム"), Description("フォーカスを取得したときの背景色。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(&HFFFFFF)> _
        Public Overridable Property GotFocusBackColor() As System.Drawing.Color
            Get
                On Error Resume Next
                Return pGotFocusBackColor
                On Error GoTo 0
            End Get
            Set(ByVal value As System.Drawing.Color)
                On Error Resume Next
                If IsDBNull(value) Then
                    pGotFocusBackColor = Color.White
                Else
                    pGotFocusBackColor = value
                End If
                On Error GoTo 0
            End Set
        End Property

        ''' <summary>
        ''' フォーカスを失ったときの背景色。
        ''' </summary>
        <Category("カスタム"), Description("フォーカスを失ったときの背景色。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(&HFFFFFF)> _
        Public Overridable Property LostFocusBackColor() As System.Drawing.Color
            Get
                On Error Resume Next
                Return pLostFocusBackColor
                On Error GoTo 0
            End Get
            Set(ByVal value As System.Drawing.Color)
                On Error Resume Next
                If IsDBNull(value) Then
                    pLostFocusBackColor = Color.White
                Else
                    pLostFocusBackColor = value
                End If
                On Error GoTo 0
            End Set
        End Property


        ''' <summary>
        ''' コントロールが使用不可能な状態(EnabledプロパティがFalse)になったときの背景色。
        ''' </summary>
        <Category("カスタム"), Description("コントロールが使用不可能な状態(EnabledプロパティがFalse)になったときの背景色。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(&HFFFFFF)> _
        Public Overridable Property EnabledFalseBackColor() As System.Drawing.Color
            Get
                On Error Resume Next
                Return pEnabledFalseBackColor
                On Error GoTo 0
            End Get
            Set(ByVal value As System.Drawing.Color)
                On Error Resume Next
                If IsDBNull(value) Then
                    pEnabledFalseBackColor = Color.Gray
                Else
                    pEnabledFalseBackColor = value
                End If
                On Error GoTo 0
            End Set
        End Property

        ''' <summary>
        ''' [ENTER]（又は同時に[SHIFT]）が押されたときに次（又は前）のコントロールへフォーカスを移動します。
        ''' </summary>
        <Category("カスタム"), Description("[ENTER]（又は同時に[SHIFT]）が押されたときに次（又は前）のコントロールへフォーカスを移動します。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(False)> _
        Public Overridable Property EnterKeyNextControlFocus() As Boolean
            Get
                On Error Resume Next
                Return pEnterKeyNextControlFocus
                On Error GoTo 0
            End Get
            Set(ByVal value As Boolean)
                On Error Resume Next
                pEnterKeyNextControlFocus = value
                On Error GoTo 0
            End Set
        End Property

        ''' <summary>
        ''' [CTRL]と[A]が同時に押されたときにテキスト全てを選択状態にします。
        ''' </summary>
        <Category("カスタム"), Description("[CTRL]と[A]が同時に押されたときにテキスト全てを選択状態にします。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(True)> _
        Public Overridable Property CtrlAKeyAllSelect() As Boolean
            Get
                On Error Resume Next
                Return pCtrlAKeyAllSelect
                On Error GoTo 0
            End Get
            Set(ByVal value As Boolean)
                On Error Resume Next
                pCtrlAKeyAllSelect = value
                On Error GoTo 0
            End Set
        End Property


        ''' <summary>
        ''' テキストボックスの入力タイプを設定取得します。
        ''' </summary>
        <Category("カスタム"), Description("テキストボックスの入力タイプを設定取得します。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(enmInputType.Text)> _
        Public Overridable Property InputType() As enmInputType
            Get
                On Error Resume Next
                Return pInputType
                On Error GoTo 0
            End Get
            Set(ByVal value As enmInputType)
                On Error Resume Next
                pInputType = value
                ' Number disables the IME so only direct keyboard characters reach OnKeyPress's
                ' digit filter.
                Select Case pInputType
                    Case enmInputType.Number
                        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Case enmInputType.Text
                End Select
                On Error GoTo 0
            End Set

        End Property


        ''' <summary>
        ''' テキストボックスにクリップボードへのコピーの許可を設定取得します。
        ''' </summary>
        <Category("カスタム"), Description("テキストボックスにクリップボードへのコピーの許可を設定取得します。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(True)> _
        Public Overridable Property TextCopyEnabled() As Boolean
            Get
                On Error Resume Next
                Return pTextCopyEnabled
                On Error GoTo 0
            End Get
            Set(ByVal value As Boolean)
                On Error Resume Next
                pTextCopyEnabled = value
                On Error GoTo 0
            End Set
        End Property

        ''' <summary>
        ''' テキストボックスにクリップボードからのペースト（貼付）の許可を設定取得します。
        ''' </summary>
        <Category("カスタム"), Description("テキストボックスにクリップボードからのペースト（貼付）の許可を設定取得します。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(True)> _
        Public Overridable Property TextPasteEnabled() As Boolean
            Get
                On Error Resume Next
                Return pTextPasteEnabled
                On Error GoTo 0
            End Get
            Set(ByVal value As Boolean)
                On Error Resume Next
                pTextPasteEnabled = value
                On Error GoTo 0
            End Set
        End Property

        ''' <summary>
        ''' 複数行(MultilineプロパティがTrue)の入力モードで[ENTER]が押されたときに改行を無効にします。
        ''' </summary>
        <Category("カスタム"), Description("複数行(MultilineプロパティがTrue)の入力モードで[ENTER]が押されたときに改行を無効にします。"), RefreshProperties(RefreshProperties.Repaint), DefaultValue(False)> _
        Public Overridable Property MultilineNotCrLf() As Boolean
            Get
                On Error Resume Next
                Return pMultilineNotCrLf
                On Error GoTo 0
            End Get
            Set(ByVal value As Boolean)
                On Error Resume Next
                pMultilineNotCrLf = value
                On Error GoTo 0
            End Set
        End Property

#End Region

        ''' <summary>
        ''' テキストを設定する
        ''' </summary>
        Public Overrides Property Text() As String
            Get

                On Error Resume Next
                Return MyBase.Text
                On Error GoTo 0
            End Get
            Set(ByVal strValue As String)

                ' bBackUpChanged is never changed from True, so the ElseIf below runs exactly when
                ' bErr is True.
                Dim bBackUpChanged As Boolean
                Dim bErr As Boolean
                Dim i As Integer

                bBackUpChanged = True
                On Error Resume Next

                ' With a limit of zero or less, nothing in this setter runs and the assignment
                ' leaves the text as it was.
                If m_MaxLength_B > 0 Then

                    ' Assignments made during OnTextChanged's own deletions are stored without
                    ' trimming.
                    If Me.m_SELF_CHANGED Then
                        MyBase.Text = strValue
                        Exit Property
                    End If

                    ' Detaches OnTextChanged so this assignment does not trigger the trimming loop
                    ' a second time. It is attached again after the text is set.
                    RemoveHandler Me.TextChanged, AddressOf Me.OnTextChanged
                    Application.DoEvents()

                    Dim sbValue As New StringBuilder
                    sbValue.Length = 0
                    sbValue.Append(strValue.ToString)

                    ' With MultilineNotCrLf, assigned text loses every CR and LF before its length
                    ' is measured.
                    If Me.pMultilineNotCrLf Then
                        Me.m_SELF_E_CHANGED = True
                        sbValue.Replace(vbCr, String.Empty)
                        sbValue.Replace(vbLf, String.Empty)
                    End If

                    Dim sjisEnc As Encoding = Encoding.GetEncoding("shift-jis")

                    'Shift_JISに変換する
                    Dim bytBackup() As Byte = sjisEnc.GetBytes(sbValue.ToString)
                    ' bytBackup holds the full value and bytNEW_TEXT holds the value cut to the
                    ' byte limit, both re-encoded so they can be compared byte for byte.
                    Dim bytNEW_TEXT() As Byte = sjisEnc.GetBytes(GetRestrictedString(sbValue.ToString, m_MaxLength_B))

                    '文字数が減る文字がある場合
                    Dim ubo As Integer = UBound(bytNEW_TEXT)
                    ' Compares at most the last three bytes of the cut text against the same
                    ' positions in the full text. A mismatch means the last character did not
                    ' survive the cut unchanged. For example, with a limit of 5, "あいう" (6 bytes)
                    ' cut at byte 5 splits う, so the bytes differ and the value is cut again at 4
                    ' bytes, giving "あい". Empty text skips the loop.
                    i = 0
                    bErr = False
                    Dim i_ma As Byte = 1

                    For i = ubo To 0 Step -1
                        If i_ma > 3 Then Exit For
                        If bytBackup(i) <> bytNEW_TEXT(i) Then
                            bErr = True
                            Exit For
                        End If
                        i_ma += CType(1, Byte)
                    Next

                    ' When the cut ends on a character boundary, the text is stored at the full
                    ' limit. When the cut splits a character, the text is cut one byte shorter.
                    If bErr = False Then
                        ' 結果（バイト文字列)を文字列へ。
                        MyBase.Text = GetRestrictedString(sbValue.ToString, m_MaxLength_B)
                    ElseIf bErr = bBackUpChanged Then
                        ' 結果（バイト文字列)を文字列へ。
                        MyBase.Text = GetRestrictedString(sbValue.ToString, m_MaxLength_B - 1)
                    End If


                    Application.DoEvents()
                    AddHandler Me.TextChanged, AddressOf Me.OnTextChanged
                    sbValue = Nothing

                End If
                On Error GoTo 0

            End Set

        End Property


        Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)

            On Error Resume Next

            If Disposing Then
                ' components is an object reference, so IsDBNull is False here and the container
                ' is always disposed.
                If Not IsDBNull(components) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(Disposing)
            On Error GoTo 0

        End Sub


#Region "イベント定義"

        ''' <summary>
        ''' Runs after every text change, including IME commits. It is the last place the byte limit
        ''' is enforced.
        ''' </summary>
        Private Sub OnTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

            On Error Resume Next

            ' Detached while running so its own assignments to MyBase.Text do not re-enter it. It
            ' is attached again at the end.
            RemoveHandler Me.TextChanged, AddressOf Me.OnTextChanged

            Dim bvRTN As Boolean
            Dim iP As Integer

            Dim sbTmp As New StringBuilder

            With sbTmp
                ' Removes CR and LF if any were entered, then puts the caret back at its index in
                ' the shortened text.
                If Me.pMultilineNotCrLf Then

                    sbTmp.Append(Me.Text)

                    bvRTN = InStr(sbTmp.ToString, vbCr) > 0 Or InStr(sbTmp.ToString, vbLf) > 0

                    If bvRTN = True Then
                        .Length = 0
                        .Append(Me.Text)

                        .Replace(vbCr, String.Empty)
                        .Replace(vbLf, String.Empty)

                        iP = MyBase.SelectionStart
                        MyBase.Text = sbTmp.ToString()
                        MyBase.SelectionStart = iP
                    End If
                End If
                ' Deletes the character just before the caret, one at a time, until the Shift_JIS
                ' byte count fits. For example, with a limit of 4 and text "abcあ" (5 bytes) with
                ' the caret at 4, index 3 is removed, leaving "abc" (3 bytes). A caret at 0
                ' removes the first character instead.
                Do While Me.m_MaxLength_B < System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(Me.Text)

                    iP = MyBase.SelectionStart - 1
                    If iP < 0 Then iP = 0

                    ' Errでは取り消しになるので再入力
                    Me.m_SELF_CHANGED = True
                    MyBase.Text = MyBase.Text.Remove(iP, 1)
                    Me.m_SELF_CHANGED = False
                    MyBase.SelectionStart = iP

                Loop
                sbTmp = Nothing
            End With

            AddHandler Me.TextChanged, AddressOf Me.OnTextChanged
            On Error GoTo 0
        End Sub

        Private Sub OnEnter(ByVal sender As Object, ByVal e As System.EventArgs)

            On Error Resume Next

            ' The same work is repeated in OnGotFocus. ParentForm_Activated also calls this method
            ' to restore the focus colour.
            Me.BackColor = pGotFocusBackColor

            If pGotFocusAllSelect = True Then
                Me.SelectAll()
            End If

            pFocused = True

            'Formのイベントを制御する
            If L_eveFORM_ACTIVE Is Nothing Then L_eveFORM_ACTIVE = Me.FindForm()
            If L_eveFORM_ACTIVE IsNot Nothing Then

                ' Removing each handler before adding it keeps exactly one subscription, however
                ' many times the box is entered.
                RemoveHandler L_eveFORM_ACTIVE.Activated, AddressOf ParentForm_Activated
                RemoveHandler L_eveFORM_ACTIVE.Deactivate, AddressOf ParentForm_Deactivate

                'フォームにコントロールが(違う)フォーカスを持っている動作に対するイベントを追加
                AddHandler L_eveFORM_ACTIVE.Activated, AddressOf ParentForm_Activated
                AddHandler L_eveFORM_ACTIVE.Deactivate, AddressOf ParentForm_Deactivate

                RemoveHandler L_eveFORM_ACTIVE.FormClosed, AddressOf ParentForm_FormClosed
                AddHandler L_eveFORM_ACTIVE.FormClosed, AddressOf ParentForm_FormClosed

            End If
            On Error GoTo 0

        End Sub


        Private Sub OnGotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

            On Error Resume Next

            ' Repeats OnEnter's colour and selection for focus changes that do not raise Enter.
            Me.BackColor = pGotFocusBackColor

            If pGotFocusAllSelect = True Then
                Me.SelectAll()
            End If

            pFocused = True
            On Error GoTo 0
        End Sub

        Private Sub OnLeave(ByVal sender As Object, ByVal e As System.EventArgs)

            On Error Resume Next
            'フォーカスを失ったので、現在の背景色を元に戻す
            Me.BackColor = pLostFocusBackColor

            pFocused = False
            On Error GoTo 0

        End Sub

        Private Sub OnLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

            On Error Resume Next
            'フォーカスを失ったので、現在の背景色を元に戻す
            Me.BackColor = pLostFocusBackColor

            pFocused = False
            On Error GoTo 0

        End Sub

        Private Sub OnMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

            On Error Resume Next

            ' On the first press after focus arrives, everything is selected again, so the click
            ' that focused the box leaves all text selected. Clearing pFocused afterwards lets
            ' later clicks place the caret normally.
            If pGotFocusAllSelect = True Then

                Select Case pFocused

                    Case True
                        Me.SelectAll()
                        Exit Select

                    Case Else
                        Me.SelectionLength = Me.SelectionLength
                        Exit Select

                End Select

            End If

            pFocused = False
            On Error GoTo 0

        End Sub

        Private Sub OnKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

            On Error Resume Next

            Dim bForward As Boolean
            Dim e_MutilCRLF As Boolean

            Dim sbTmp As New StringBuilder

            e_MutilCRLF = False

            ' Every key press starts with all three flags cleared, so no flag outlives the key
            ' that set it.
            Me.m_SELF_E_CHANGED = False

            Me._TextPasteEnabled_KeyCode = False
            Me._TextCopyEnabled_KeyCode = False

            If e.Modifiers = Keys.Control Then

                If e.KeyCode = Keys.V Then
                    Me._TextPasteEnabled_KeyCode = True
                End If

                If e.KeyCode = Keys.C Then
                    Me._TextCopyEnabled_KeyCode = True
                End If

            End If

            If pCtrlAKeyAllSelect Then

                ' Ctrl+A でテキストボックス内文字列をすべて選択
                If e.Modifiers = Keys.Control Then
                    If e.KeyCode = Keys.A Then
                        e.SuppressKeyPress = True
                        Me.SelectAll()
                    End If
                End If

            End If

            ' Enter moves focus in two cases: a single-line box that does not accept returns, or a
            ' multiline box accepting returns while MultilineNotCrLf is on. Any other box with
            ' MultilineNotCrLf instead has its line breaks stripped when Enter is pressed.
            Select Case Me.pMultilineNotCrLf
                Case False

                    If Me.Multiline = False AndAlso Not Me.AcceptsReturn Then
                        e_MutilCRLF = True
                    End If

                Case True
                    If Me.Multiline AndAlso Me.AcceptsReturn Then
                        e_MutilCRLF = True
                    End If

            End Select

            If e_MutilCRLF Then

                ' Enterキーでフォーカス遷移
                If pEnterKeyNextControlFocus Then

                    ' 前のコントロールへの変化のときに[SHIFT]キーを同時に押す仕様にする
                    bForward = e.Modifiers <> Keys.Shift

                    ' [ENTER]キー押下
                    If e.KeyCode = Keys.Enter Then
                        ' Flags the Enter character so OnKeyPress marks it handled and the base
                        ' box does not act on it.
                        Me.m_SELF_E_CHANGED = True
                        Me.TopLevelControl.SelectNextControl(Me, bForward, True, True, True)
                    End If

                End If

            Else

                If Me.pMultilineNotCrLf Then

                    If e.KeyCode = Keys.Enter Then
                        Me.m_SELF_E_CHANGED = True
                        sbTmp.Length = 0
                        sbTmp.Append(Me.Text)
                        sbTmp.Replace(vbCr, String.Empty)
                        sbTmp.Replace(vbLf, String.Empty)
                        MyBase.Text = sbTmp.ToString()
                    End If

                End If

            End If

            sbTmp = Nothing
            On Error GoTo 0
        End Sub

        Private Sub OnKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

            On Error Resume Next

            Dim bRtnFlg As Boolean = True

            ' Swallows the character whose key OnKeyDown has already acted on.
            If Me.m_SELF_E_CHANGED Then
                e.Handled = True
            End If
            Me.m_SELF_E_CHANGED = False

            ' In Number mode e.Handled starts as True, so every character is rejected unless a
            ' rule below accepts it. Backspace and digits are always accepted. Ctrl+V and Ctrl+C
            ' leave early so their control characters pass through.
            If pInputType = enmInputType.Number Then

                If Me._TextPasteEnabled_KeyCode Or Me._TextCopyEnabled_KeyCode Then
                    Exit Sub
                End If

                If e.KeyChar = vbBack Then
                    bRtnFlg = False
                End If

                ' "-" is accepted in an empty box. It is rejected anywhere except at the start. At
                ' the start it is accepted only if the text has no "-" yet.
                If e.KeyChar = "-"c Then
                    If MyBase.Text.Length = 0 Then
                        bRtnFlg = False
                    ElseIf MyBase.SelectionStart > 0 Then
                        bRtnFlg = True
                    Else

                        Dim iIndex As Integer = MyBase.Text.IndexOf("-"c, 0)
                        Select Case iIndex
                            Case Is >= 0
                                bRtnFlg = True
                            Case Else
                                bRtnFlg = False
                        End Select
                    End If
                End If


                ' "." is accepted only while the text has no decimal point.
                If e.KeyChar = "."c Then
                    Dim iIndex As Integer = MyBase.Text.IndexOf("."c)
                    Select Case iIndex
                        Case Is >= 0
                            bRtnFlg = True
                        Case Else
                            bRtnFlg = False
                    End Select
                End If


                If Char.IsDigit(e.KeyChar) Then
                    bRtnFlg = False
                End If

                e.Handled = bRtnFlg

            End If
            On Error GoTo 0

        End Sub

        Private Sub OnEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)

            ' A disabled box takes EnabledFalseBackColor. A re-enabled box returns to the colour
            ' it has when not focused.
            Select Case MyBase.Enabled
                Case False
                    MyBase.BackColor = pEnabledFalseBackColor
                Case True
                    MyBase.BackColor = pLostFocusBackColor

            End Select
        End Sub

        ''' <summary>
        ''' Restores the focus colour when the form becomes active again and its active control has
        ''' the name recorded at deactivation.
        ''' </summary>
        Private Sub ParentForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs)

            On Error Resume Next

            If CType(sender, Form).ActiveControl IsNot Nothing Then
                If CType(sender, Form).ActiveControl.Name = m_FORM_TXT_FOCUSED_NAME Then
                    OnEnter(sender, e)
                End If
            End If
            On Error GoTo 0
        End Sub

        Private Sub ParentForm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs)

            On Error Resume Next

            ' Records the active control only if this box has focus. It then runs the leave
            ' handling so the focus colour is dropped while the window is inactive.
            m_FORM_TXT_FOCUSED_NAME = ""
            If MyBase.Focused = True Then
                If CType(sender, Form).ActiveControl IsNot Nothing Then
                    m_FORM_TXT_FOCUSED_NAME = CType(sender, Form).ActiveControl.Name
                    OnLeave(sender, e)
                End If
            End If
            On Error GoTo 0

        End Sub

        Private Sub ParentForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

            On Error Resume Next

            ' A dialog closed after ShowDialog can be shown again, so its box keeps its handlers.
            If CType(sender, Form).Modal Then Exit Sub

            ' After any other form closes, every handler except EnabledChanged is detached. The
            ' form disposes itself.
            RemoveHandler Me.TextChanged, AddressOf Me.OnTextChanged
            RemoveHandler Me.Enter, AddressOf Me.OnEnter
            RemoveHandler Me.GotFocus, AddressOf Me.OnGotFocus
            RemoveHandler Me.Leave, AddressOf Me.OnLeave
            RemoveHandler Me.LostFocus, AddressOf Me.OnLostFocus
            RemoveHandler Me.MouseDown, AddressOf Me.OnMouseDown
            RemoveHandler Me.KeyDown, AddressOf Me.OnKeyDown
            RemoveHandler Me.KeyPress, AddressOf Me.OnKeyPress

            RemoveHandler L_eveFORM_ACTIVE.Activated, AddressOf ParentForm_Activated
            RemoveHandler L_eveFORM_ACTIVE.Deactivate, AddressOf ParentForm_Deactivate

            ' Disposes the component container at form close, ahead of the control's own Dispose.
            Me.components.Dispose()
            On Error GoTo 0

        End Sub

        Protected Overloads Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            On Error Resume Next

            Select Case m.Msg

                Case &H102 ' WM_CHAR

                    ' Typed characters are checked by byte count before the base box sees them. A
                    ' rejected character is dropped here and is never inserted.
                    Dim eRistrictedChar As KeyPressEventArgs = New KeyPressEventArgs(ChrW(m.WParam.ToInt32()))
                    OnChar(eRistrictedChar)
                    If eRistrictedChar.Handled = True Then
                        On Error GoTo 0
                        Exit Sub
                    End If

                ' WM_COPY and WM_PASTE never reach the base control. Copy and paste happen only
                ' through OnCopy and OnPaste, which is what lets TextCopyEnabled and
                ' TextPasteEnabled block them. TextCopyEnabled blocks WM_CUT as well.
                Case &H300 ' WM_CUT

                    ' Cut counts as copying, so TextCopyEnabled False discards WM_CUT.
                    If pTextCopyEnabled = False Then
                        On Error GoTo 0
                        Exit Sub
                    End If

                Case &H301 ' WM_COPY

                    OnCopy(New EventArgs())
                    On Error GoTo 0
                    Exit Sub

                Case &H302 ' WM_PASTE

                    OnPaste(New EventArgs())
                    On Error GoTo 0
                    Exit Sub

            End Select

            MyBase.WndProc(m)
            On Error GoTo 0

        End Sub

        Protected Overridable Sub OnChar(ByVal e As KeyPressEventArgs)

            On Error Resume Next

            ' コントロールキーとか押された場合はスルー
            If Char.IsControl(e.KeyChar) Then
                On Error GoTo 0
                Exit Sub
            End If

            ' Shift_JIS文字コードにおいて、
            ' 現在のテキスト長が最大長なら何もしない

            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

            ' byte数を測る
            Dim byteCount As Integer = enc.GetByteCount(Me.Text)
            Dim nextByteCount As Integer = enc.GetByteCount(e.KeyChar.ToString)

            Dim selectionByteCount As Integer = enc.GetByteCount(Me.SelectedText)

            ' Accepts the character when the current bytes, plus the new character's bytes, minus
            ' the bytes of the text it will replace fit the limit. For example, with MaxLength 10,
            ' 9 bytes of text and no selection, typing "あ" (2 bytes) gives 11 and is rejected.
            ' With one "a" selected it gives 10 and is accepted.
            If byteCount + nextByteCount - selectionByteCount > Me.MaxLength Then
                e.Handled = True
            End If
            On Error GoTo 0

        End Sub

        Protected Overridable Sub OnCopy(ByVal e As EventArgs)

            On Error Resume Next

            '既定の動作をキャンセルする
            If pTextCopyEnabled = False Then
                On Error GoTo 0
                Exit Sub
            End If

            ' Copies only the selection. Clipboard.SetText rejects an empty string, and that error
            ' is ignored, so an empty selection leaves the clipboard unchanged.
            Clipboard.SetText(MyBase.SelectedText)
            On Error GoTo 0

        End Sub

        Protected Overridable Sub OnPaste(ByVal e As EventArgs)

            On Error Resume Next

            '既定の動作をキャンセルする
            Dim s As Object = Clipboard.GetDataObject().GetData(DataFormats.Text)

            If s Is Nothing Then
                On Error GoTo 0
                Exit Sub
            End If

            If pTextPasteEnabled = False Then
                On Error GoTo 0
                Exit Sub
            End If

            ' In Number mode, the whole clipboard text must pass IsNumeric or nothing is pasted.
            ' Partial numeric pastes are never inserted.
            If pInputType = enmInputType.Number Then
                If IsNumeric(s.ToString) = False Then
                    On Error GoTo 0
                    Exit Sub
                End If

            End If

            Dim sbTmp As New StringBuilder

            sbTmp.Length = 0
            sbTmp.Append(s.ToString)

            If pMultilineNotCrLf Then
                sbTmp.Replace(vbCr, String.Empty)
                sbTmp.Replace(vbLf, String.Empty)
            End If

            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

            Dim txt As String = sbTmp.ToString

            Dim byteCount As Integer = enc.GetByteCount(MyBase.Text)
            Dim nextByteCount As Integer = enc.GetByteCount(txt)
            Dim selectionByteCount As Integer = enc.GetByteCount(MyBase.SelectedText)
            ' Room left in bytes once the selection is replaced. For example, with MaxLength 10, 8
            ' bytes of text and 2 bytes selected, the room is 10 - (8 - 2) = 4.
            Dim newMaxLength As Integer = MyBase.MaxLength - (byteCount - selectionByteCount)

            If newMaxLength <= 0 Then
                On Error GoTo 0
                Exit Sub
            End If

            If newMaxLength >= nextByteCount Then
                MyBase.SelectedText = txt
            Else
                ' newMaxLength counts bytes, so the characters that fit in it are counted first.
                Dim iLen As Integer = Math.Min(txt.Length, newMaxLength)
                ' Continuing that example, "あいう" (6 bytes) starts at min(3, 4) = 3 characters,
                ' which is 6 bytes and too many, then drops to 2 characters ("あい", 4 bytes), which
                ' fit. Stepping back one character at a time never leaves half of a two-byte
                ' character.
                Do While enc.GetByteCount(txt.Substring(0, iLen)) > newMaxLength
                    iLen -= 1
                Loop
                MyBase.SelectedText = txt.Substring(0, iLen)
            End If

            sbTmp = Nothing
            On Error GoTo 0
        End Sub

        ''' <summary>
        ''' Returns s cut to its first iMaxlen Shift_JIS bytes and decoded back to a string. Text
        ''' shorter than the limit comes back whole. Empty text or a limit of zero or less gives an
        ''' empty string.
        ''' </summary>
        Private Function GetRestrictedString(ByVal s As String, ByVal iMaxlen As Integer) As String

            On Error Resume Next

            If iMaxlen > 0 Then

                ' Shift_JISに変換する
                Dim bytSource() As Byte
                Dim enc As Encoding = Encoding.GetEncoding("shift-jis")
                bytSource = enc.GetBytes(s)

                Dim iKiritoriCnt As Integer = enc.GetByteCount(s)

                If UBound(bytSource) >= 0 Then
                    If iKiritoriCnt < iMaxlen Then
                        iMaxlen = iKiritoriCnt
                    End If

                    ' A cut that falls inside a two-byte character leaves a lone lead byte to
                    ' decode. The Text setter detects that case by comparing the trailing bytes.
                    Dim strSource As String = enc.GetString(bytSource, 0, iMaxlen)
                    Return strSource
                Else
                    Return ""
                End If

            Else
                Return ""
            End If

            On Error GoTo 0

        End Function

#End Region

    End Class
End Namespace
