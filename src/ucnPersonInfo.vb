' Provides a Windows Forms user control for entering one person's name, reading, birthday, sex,
' postcode, two address lines and two phone numbers. setPersonInfo fills the controls from
' strings, getPersonInfo reads one field back by key, and getSQLInsert returns every field as a
' quoted literal. Birthdays are shown in Japanese-era form and returned as yyyyMMdd, with
' WesternToJapaneseDate doing both conversions.
Imports System.Globalization

Public Class ucnPersonInfo

    ''' <summary>
    ''' getSQLInsert fills indexes 0 to 8 and leaves them there after it returns.
    ''' </summary>
    Public FValue(9) As String

    Public Sub setPersonInfo(ByVal PersonName As String, ByVal NameSpell As String, ByVal Birthday As String, _
                             ByVal Sex As String, ByVal Zipcode As String, _
                             ByVal Add1 As String, ByVal Add2 As String, ByVal Phone1 As String, ByVal Phone2 As String)

        ' --- オブジェクトに値を設定
        Me.txtName.Text = PersonName.ToString
        Me.txtSpell.Text = NameSpell.ToString

        ' A blank birthday clears the box, and one that fails every check leaves the box
        ' unchanged. An 8-character value such as "19800115" is not a date as written, so it is
        ' split into "1980/01/15" before conversion.
        If Len(Birthday) > 0 Then
            If Len(Birthday) = 8 Then
                If IsDate(Birthday) Then
                    Me.txtBirth.Text = Me.WesternToJapaneseDate(CDate(Birthday), 1)
                ElseIf IsNumeric(Birthday) Then
                    Dim mday As String = Birthday.Substring(0, 4) & "/" & Birthday.Substring(4, 2) & "/" & Birthday.Substring(6, 2)
                    If IsDate(mday) Then
                        Me.txtBirth.Text = Me.WesternToJapaneseDate(CDate(mday), 1)
                    End If
                End If
            ElseIf IsDate(Birthday) Then
                Me.txtBirth.Text = Me.WesternToJapaneseDate(CDate(Birthday), 1)
            End If
        Else
            Me.txtBirth.Text = ""
        End If

        ' Any value not listed here, including "0" and "", selects s2. Only the Nothing/Empty
        ' spellings clear both buttons.
        If Sex = "1" Or Sex = "True" Or Sex = "Yes" Or Sex = "-1" Then
            Me.s1.Checked = True
            Me.s2.Checked = False
        ElseIf Sex = "Nothing" Or Sex = "nothing" Or Sex = "Empty" Or Sex = "empty" Then
            Me.s1.Checked = False
            Me.s2.Checked = False
        Else
            Me.s1.Checked = False
            Me.s2.Checked = True
        End If

        Me.txtZipcode.Text = Zipcode.ToString

        Me.txtAdd1.Text = Add1.ToString
        Me.txtAdd2.Text = Add2.ToString
        Me.txtPhone1.Text = Phone1.ToString
        Me.txtPhone2.Text = Phone2.ToString

    End Sub

    Public Function getPersonInfo(ByVal cOption As String) As String

        ' An unknown key falls through the Select and returns "False", which is the string form of
        ' False.
        Dim ResultValue As String = CStr(False)

        Select Case cOption
            Case "name"
                ResultValue = txtName.Text
            Case "spell"
                ResultValue = txtSpell.Text
            Case "birth"
                ' The box holds era-formatted text, so it is parsed back into a Date and returned
                ' as yyyyMMdd, for example "19800115".
                If Len(Me.txtBirth.Text) = 0 Then
                    ResultValue = ""
                Else
                    ResultValue = Me.WesternToJapaneseDate(CType(Me.txtBirth.Text, Date), 3)
                End If
            ' Unlike getSQLInsert, this returns "0" for s2 or for no selection.
            Case "sex"
                If s1.Checked Then
                    ResultValue = "1"
                Else
                    ResultValue = "0"
                End If
            Case "zipcode"
                ResultValue = txtZipcode.Text
            Case "add1"
                ResultValue = txtAdd1.Text
            Case "add2"
                ResultValue = txtAdd2.Text
            Case "phone1"
                ResultValue = txtPhone1.Text
            Case "phone2"
                ResultValue = txtPhone2.Text
        End Select

        Return ResultValue

    End Function

    ''' <summary>
    ''' The return type is not declared, so callers receive an Object that holds a String array of
    ''' nine values. The order is name, reading, birth, sex, postcode, add1, add2, phone1, phone2.
    ''' </summary>
    Public Function getSQLInsert()

        ' Each text value is wrapped in single quotes, and any embedded single quote is doubled,
        ' as SQL string literals require.
        FValue(0) = "'" + Me.txtName.Text.Replace("'", "''") + "'"
        FValue(1) = "'" + Me.txtSpell.Text.Replace("'", "''") + "'"
        Dim BirthDay As String = Me.txtBirth.Text
        If Len(BirthDay) = 0 Then
            BirthDay = ""
        Else
            BirthDay = Me.WesternToJapaneseDate(CType(BirthDay, Date), 3)
        End If
        FValue(2) = "'" + BirthDay + "'"
        Dim Sex As String
        If Me.s1.Checked Then
            Sex = "1"
        Else
            Sex = ""
        End If
        FValue(3) = "'" + Sex + "'"
        FValue(4) = "'" + Me.txtZipcode.Text.Replace("'", "''") + "'"
        FValue(5) = "'" + Me.txtAdd1.Text.Replace("'", "''") + "'"
        FValue(6) = "'" + Me.txtAdd2.Text.Replace("'", "''") + "'"
        FValue(7) = "'" + Me.txtPhone1.Text.Replace("'", "''") + "'"
        FValue(8) = "'" + Me.txtPhone2.Text.Replace("'", "''") + "'"

        Return New String() {FValue(0), FValue(1), FValue(2), FValue(3), FValue(4), _
                             FValue(5), FValue(6), FValue(7), FValue(8)}

    End Function

    Private Function WesternToJapaneseDate(ByVal wkDate As DateTime, _
        ByVal wkDiv As Integer) As String

        '西暦を和暦に変換するメソッド

        'CultureInfoオブジェクトを生成するとき、
        'DateTimeFormatのCalendarプロパティに
        'JapaneseCalendarオブジェクトを指定する
        Dim ci As New CultureInfo("ja-JP")
        ' Setting the calendar on this culture makes the "gg" and "yy" specifiers produce the era
        ' name and the year within that era.
        ci.DateTimeFormat.Calendar = New JapaneseCalendar()
        Dim result As String = String.Empty

        ' Any wkDiv other than 1, 2 or 3 returns an empty string. Cases 2 and 3 use the current
        ' culture, not ci.
        Select Case wkDiv
            Case 1
                '和暦取得（gg yy年MM月dd日)
                result = wkDate.ToString("gg yy年MM月dd日", ci)
            Case 2
                '西暦取得（yyyy/mm/dd)
                result = wkDate.ToString("yyyy/MM/dd")
            Case 3
                '西暦取得（yyyymmdd)
                result = wkDate.ToString("yyyyMMdd")
        End Select

        Return result

    End Function

    Private Sub ucnPersonInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' --- 日本語入力モードの設定
        txtName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        ' --- 半角カタカナ入力モード
        txtSpell.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        ' --- 日付扱いコントロールの日本語入力モード
        txtBirth.ImeMode = System.Windows.Forms.ImeMode.Off
        txtZipcode.ImeMode = System.Windows.Forms.ImeMode.Off
        ' --- 住所のImeModeにHiragana
        txtAdd1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtAdd2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        ' --- 電話番号の半角英数字入力モード
        txtPhone1.ImeMode = System.Windows.Forms.ImeMode.Off
        txtPhone2.ImeMode = System.Windows.Forms.ImeMode.Off
    End Sub

    Private Sub txtBirth_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBirth.Leave
        ' --- 入力チェック（書式）
        If Me.txtBirth.Text = String.Empty Then
            Exit Sub
        End If

        If Not IsDate(Me.txtBirth.Text) Then
            ' --- 不正な値の場合
            MsgBox("入力された値は日付の書式に適合しません", vbOKOnly, "書式エラー")
            ' Invalid text is cleared, so getPersonInfo and getSQLInsert only ever see an empty
            ' box or a parsable date.
            Me.txtBirth.Text = String.Empty
            Exit Sub
        End If
        ' --- 和暦形式に変換
        ' --- 変換する前に西暦に統一
        Me.txtBirth.Text = Me.WesternToJapaneseDate(CType(Me.txtBirth.Text, Date), 1)
    End Sub

    Public ReadOnly Property getRegistOKNG() As Boolean
        Get
            ' Registration is allowed when the name is filled in; no other field is checked.
            If txtName.Text = String.Empty Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Private Sub txtName_KeyDown _
            (ByVal sender As Object, _
             ByVal e As System.Windows.Forms.KeyEventArgs) _
             Handles txtName.KeyDown, s1.KeyDown, s2.KeyDown, txtBirth.KeyDown, txtSpell.KeyDown, _
                     txtZipcode.KeyDown, txtAdd1.KeyDown, txtAdd2.KeyDown, txtPhone1.KeyDown, _
                     txtPhone2.KeyDown


        If e.KeyCode = Keys.Enter Then

            ' Enter moves focus to the next control, and Shift+Enter moves it back, in the same
            ' way as Tab. Marking the key handled stops the focused control from also processing
            ' Enter.
            Me.ProcessTabKey(Not e.Shift)
            e.Handled = True

        End If

    End Sub

End Class
