Imports System.Reflection

' ucnPersonInfo をフォームに置いて表示し、ホストプログラムと同じ使い方で試す
Public Class ucnPersonInfoTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own form and panel with no state
    ''' carried over.
    ''' </summary>
    Private ReadOnly frm As New Form
    Private ReadOnly person As New ucnPersonInfo

    Public Sub New()
        frm.Controls.Add(person)
        ' Showing the form and pumping messages lets the panel's load-time setup run before a test
        ' reads labels or ImeMode.
        frm.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        frm.Dispose()
    End Sub

    Private Function Box(ByVal name As String) As Control
        ' The recursive search also finds s1 and s2 inside grpSex; an unknown name throws instead
        ' of returning Nothing.
        Return person.Controls.Find(name, True)(0)
    End Function

    Private Sub Fill(ByVal birthday As String, ByVal sex As String)
        ' The apostrophe in address 2 is there so getSQLInsert's quote doubling can be checked.
        person.setPersonInfo("山田太郎", "ﾔﾏﾀﾞﾀﾛｳ", birthday, sex, "100-0001", "東京都千代田区", "O'Brien 1-1", "03-1234-5678", "090-1234-5678")
    End Sub

    ' --- キー入力: KeyDown を起こすのはコントロール自身の OnKeyDown
    Private Sub Press(ByVal name As String, ByVal key As Keys)
        Box(name).Focus()
        Application.DoEvents()
        ' OnKeyDown is protected, so it is invoked through reflection; Keys.Enter Or Keys.Shift
        ' carries the Shift modifier in the event args.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(Box(name), New Object() {New KeyEventArgs(key)})
        Application.DoEvents()
    End Sub

    ' --- 生年月日に打ち込み、名前へ移って Leave を起こす
    Private Sub TypeBirthAndLeave(ByVal typed As String)
        Box("txtBirth").Focus()
        ' Setting Text raises no key events; moving focus to txtName is what fires txtBirth's
        ' Leave, and DoEvents lets it run.
        Box("txtBirth").Text = typed
        Box("txtName").Focus()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Panel_ShowsJapaneseLabelsAndSetsImeModesOnLoad()
        For Each label As String In {"Label2:名前", "Label3:ｶﾅ", "Label8:生年月日", "grpSex:性別", "s1:男性", "s2:女性", _
                                     "Label1:〒", "Label4:住所1", "Label5:住所2", "Label6:電話1", "Label7:電話2"}
            Assert.Equal(label.Split(":"c)(1), Box(label.Split(":"c)(0)).Text)
        Next
        For Each ime As String In {"txtName:Hiragana", "txtSpell:KatakanaHalf", "txtBirth:Off", "txtZipcode:Off", _
                                   "txtAdd1:Hiragana", "txtAdd2:Hiragana", "txtPhone1:Off", "txtPhone2:Off"}
            Assert.Equal(ime.Split(":"c)(1), Box(ime.Split(":"c)(0)).ImeMode.ToString)
        Next
    End Sub

    <Fact>
    Public Sub setPersonInfo_FillsTheBoxes()
        Fill("19850401", "1")
        ' 1985 falls in Showa year 60, so "19850401" displays as 昭和 60年04月01日.
        Assert.Equal({"山田太郎", "ﾔﾏﾀﾞﾀﾛｳ", "昭和 60年04月01日", "100-0001", "東京都千代田区", "O'Brien 1-1", "03-1234-5678", "090-1234-5678"}, _
                     {Box("txtName").Text, Box("txtSpell").Text, Box("txtBirth").Text, Box("txtZipcode").Text, _
                      Box("txtAdd1").Text, Box("txtAdd2").Text, Box("txtPhone1").Text, Box("txtPhone2").Text})
        Assert.True(CType(Box("s1"), RadioButton).Checked)
        Assert.False(CType(Box("s2"), RadioButton).Checked)
    End Sub

    <Fact>
    Public Sub getPersonInfo_ReadsEachKey()
        Fill("19850401", "1")
        ' Unlike the box, "birth" returns the raw "19850401", and "sex" returns "1" for the
        ' checked s1.
        Assert.Equal({"山田太郎", "ﾔﾏﾀﾞﾀﾛｳ", "19850401", "1", "100-0001", "東京都千代田区", "O'Brien 1-1", "03-1234-5678", "090-1234-5678"}, _
                     Array.ConvertAll({"name", "spell", "birth", "sex", "zipcode", "add1", "add2", "phone1", "phone2"}, _
                                      Function(key) person.getPersonInfo(key)))
    End Sub

    <Fact>
    Public Sub getSQLInsert_GivesNineQuotedValuesInOrder()
        Fill("19850401", "1")
        ' Each value is wrapped in single quotes with inner quotes doubled: O'Brien 1-1 becomes
        ' 'O''Brien 1-1'.
        Assert.Equal({"'山田太郎'", "'ﾔﾏﾀﾞﾀﾛｳ'", "'19850401'", "'1'", "'100-0001'", "'東京都千代田区'", "'O''Brien 1-1'", "'03-1234-5678'", "'090-1234-5678'"}, _
                     CType(person.getSQLInsert(), String()))
    End Sub

    <Fact>
    Public Sub getRegistOKNG_IsTrueOnlyWithAName()
        Assert.False(person.getRegistOKNG)
        person.setPersonInfo("", "ﾔﾏﾀﾞ", "19850412", "1", "100-0001", "東京都", "", "03", "")
        ' Every field but the name is filled, yet the result stays False; a name alone makes it
        ' True.
        Assert.False(person.getRegistOKNG)
        person.setPersonInfo("山田", "", "", "", "", "", "", "", "")
        Assert.True(person.getRegistOKNG)
    End Sub

    <Fact>
    Public Sub LeavingBirth_TurnsTypedDateIntoEraText()
        TypeBirthAndLeave("2020/5/1")
        ' 2020 is Reiwa year 2, and the year is zero-padded to two digits.
        Assert.Equal("令和 02年05月01日", Box("txtBirth").Text)
    End Sub

    <Fact>
    Public Sub Enter_MovesFocusForward_ShiftEnterBack()
        ' --- 性別は選択中のボタンだけがタブで止まる
        Dim order() As String = {"txtName", "txtSpell", "txtBirth", "s1", "txtZipcode", "txtAdd1", "txtAdd2", "txtPhone1", "txtPhone2"}
        ' Stops one short because the last box has no next; the reverse loop stops at 1 for the
        ' same reason.
        For i As Integer = 0 To order.Length - 2
            Press(order(i), Keys.Enter)
            Assert.Equal(order(i + 1), person.ActiveControl.Name)
        Next
        For i As Integer = order.Length - 1 To 1 Step -1
            Press(order(i), Keys.Enter Or Keys.Shift)
            Assert.Equal(order(i - 1), person.ActiveControl.Name)
        Next
        ' Enter on the unchecked s2 still moves to txtZipcode, the same target as from s1.
        Press("s2", Keys.Enter)
        Assert.Equal("txtZipcode", person.ActiveControl.Name)
    End Sub

    ' --- ここから各ジョブが拠り所にする規則

    <Fact>
    Public Sub Birthday_OtherDateTextShowsEra_EmptyEmptiesTheBox()
        Fill("1985/4/1", "1")
        Assert.Equal("昭和 60年04月01日", Box("txtBirth").Text)
        Fill("1985/04/12", "1")
        Assert.Equal("昭和 60年04月12日", Box("txtBirth").Text)
        Fill("", "1")
        Assert.Equal("", Box("txtBirth").Text)
        Assert.Equal("", person.getPersonInfo("birth"))
        ' Index 2 of the insert values is the birthday, which becomes '' when empty.
        Assert.Equal("''", CType(person.getSQLInsert(), String())(2))
    End Sub

    <Fact>
    Public Sub Sex_ThreeGroupsOfValues()
        Dim s1 As RadioButton = Box("s1"), s2 As RadioButton = Box("s2")
        Fill("", "-1")
        ' "-1" checks s1 just like "1", "0" checks s2, and "Nothing" checks neither.
        Assert.Equal({True, False}, {s1.Checked, s2.Checked})
        Fill("", "Nothing")
        Assert.Equal({False, False}, {s1.Checked, s2.Checked})
        Fill("", "0")
        Assert.Equal({False, True}, {s1.Checked, s2.Checked})
    End Sub

    <Fact>
    Public Sub Sex_NotMale_ReadsZeroButSqlEmpty()
        Fill("", "")
        ' With neither button checked, getPersonInfo reports "0" while the insert value at index 3
        ' is ''.
        Assert.Equal("0", person.getPersonInfo("sex"))
        Assert.Equal("''", CType(person.getSQLInsert(), String())(3))
    End Sub

    <Fact>
    Public Sub getPersonInfo_UnknownOrOtherCaseKeyGivesFalse()
        Fill("19850401", "1")
        ' An unknown key, or a known key in another case, gives the text "False", so keys are
        ' case-sensitive.
        Assert.Equal("False", person.getPersonInfo("address"))
        Assert.Equal("False", person.getPersonInfo("Name"))
    End Sub

    <Fact>
    Public Sub LeavingBirth_NotADateShowsErrorAndEmpties_EmptyStaysEmpty()
        ' --- メッセージボックスはタイマーで題名を控えて閉じる
        Dim titles As New List(Of String)
        ' The error box is modal and would block the test; this timer's ticks still run inside its
        ' message loop, record the title and close it.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f IsNot frm Then titles.Add(f.Text) : f.Close() : Exit For
                Next
            End Sub
        closer.Start()
        For Each typed As String In {"abc", ""}
            TypeBirthAndLeave(typed)
            Assert.Equal("", Box("txtBirth").Text)
        Next
        closer.Stop()
        ' Exactly one title shows "abc" raised the error while the empty text raised none.
        Assert.Equal({"書式エラー"}, titles)
    End Sub

End Class
