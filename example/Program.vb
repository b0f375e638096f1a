' 例: ucnPersonInfo を置いたフォームと「登録」ボタンだけのホストプログラム
Module Program

    Sub Main(ByVal args() As String)
        Dim frm As New Form With {.Text = "ucnPersonInfo", .ClientSize = New Size(440, 225)}
        Dim person As New ClassLibrary1.ucnPersonInfo With {.Location = New Point(5, 5)}
        Dim btnRegist As New Button With {.Text = "登録", .Location = New Point(345, 192)}
        frm.Controls.Add(person)
        frm.Controls.Add(btnRegist)

        ' --- 引数が9つなら setPersonInfo にそのまま渡す
        If args.Length = 9 Then
            ' Arguments map by position to name, kana, birthday, sex, postal code, address 1,
            ' address 2, phone 1 and phone 2; any other count leaves the panel empty.
            person.setPersonInfo(args(0), args(1), args(2), args(3), args(4), args(5), args(6), args(7), args(8))
        End If

        ' --- 登録: getRegistOKNG と、True なら getSQLInsert の値を標準出力へ
        AddHandler btnRegist.Click,
            Sub()
                Console.WriteLine(person.getRegistOKNG)
                ' getRegistOKNG is read twice, once to print it and once as the guard, so the
                ' insert values print only when it is True.
                If person.getRegistOKNG Then
                    Dim values() As String = person.getSQLInsert()
                    Console.WriteLine(String.Join(",", values))
                End If
            End Sub

        Application.Run(frm)
    End Sub

End Module
