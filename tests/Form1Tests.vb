''' <summary>
''' Drives Form1 through its menu items and buttons and checks each modal dialog it opens. Answer
''' runs an action while a timer finds each new modal form, records it through Describe and closes
''' it with the next queued DialogResult. Digits reads the hidden digits from the private pcNum
''' field by reflection, so tests can build guesses with known hits and blows. Guess types text and
''' presses OK, returning the dialogs that press raised.
''' </summary>
Public Class Form1Tests

    ' 実行中に開いたダイアログを記録し、answers の順に答えて閉じる（足りない分は OK）
    Private Function Answer(ByVal action As Action, ByVal ParamArray answers() As DialogResult) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New List(Of Form)
        ' A Windows Forms timer ticks from the message loop that a modal dialog runs, so it can
        ' close the dialog while action is still blocked in it.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal AndAlso Not handled.Contains(f) Then
                                           handled.Add(f)
                                           seen.Add(Describe(f))
                                           ' Setting DialogResult ends the modal dialog; the nth
                                           ' dialog takes answers(n-1), so with answers {OK, No} a
                                           ' third dialog gets OK.
                                           f.DialogResult = If(handled.Count <= answers.Length, answers(handled.Count - 1), DialogResult.OK)
                                           ' Only one dialog is closed per tick; one opened
                                           ' afterwards is caught on a later tick.
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return seen
    End Function

    Private Function Describe(ByVal f As Form) As String
        Dim d = TryCast(f, RisultDialog)
        ' A result dialog is described by its three label texts joined with spaces, the form the
        ' judgement tests expect.
        If d IsNot Nothing Then Return d.Label1.Text & " " & d.Label2.Text & " " & d.Label3.Text
        ' Any other modal form is described as its title, a colon and its private msgbox_text
        ' field.
        Return f.Text & ":" & CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ' 開始した新しいフォームと、その隠された数字
    Private Function NewGame(ByRef pc() As Integer) As Form1
        Dim form As New Form1
        form.Show()
        form.開始ToolStripMenuItem.PerformClick()
        pc = Digits(form)
        Return form
    End Function

    ' 隠された数字 (pcNum)
    Private Function Digits(ByVal form As Form1) As Integer()
        Return CType(GetType(Form1).GetField("pcNum", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Integer())
    End Function

    Private Function Guess(ByVal form As Form1, ByVal text As String) As List(Of String)
        form.TextBox1.Text = text
        Return Answer(AddressOf form.OkButton.PerformClick)
    End Function

    <Fact>
    Public Sub 開始で異なる四つの数字を選ぶ()
        Dim pc() As Integer = Nothing
        Using form = NewGame(pc)
            Assert.Equal(4, pc.Distinct().Count())
            Assert.All(pc, Sub(d) Assert.InRange(d, 0, 9))
        End Using
    End Sub

    <Fact>
    Public Sub ＯＫは正しい予想を残し誤りには警告を一度出す()
        Dim pc() As Integer = Nothing
        Using form = NewGame(pc)
            ' 0123 has four distinct digits, so no dialog appears; each invalid entry raises
            ' exactly one warning, and the box is cleared every time.
            Assert.Empty(Guess(form, "0123"))
            Assert.Equal("", form.TextBox1.Text)
            Assert.Equal("警告:4文字で入力してください", Assert.Single(Guess(form, "12345")))
            Assert.Equal("", form.TextBox1.Text)
            Assert.Equal("警告:数字以外の文字が入ってます", Assert.Single(Guess(form, "12a4")))
            Assert.Equal("", form.TextBox1.Text)
            Assert.Equal("警告:同一数字が入ってます", Assert.Single(Guess(form, "1111")))
            Assert.Equal("", form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub キャンセルで入力を消す()
        Using form As New Form1
            form.Show()
            form.TextBox1.Text = "12"
            form.CancelButton2.PerformClick()
            Assert.Equal("", form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub 判定は回数とヒットとブローを出す()
        Dim pc() As Integer = Nothing
        Using form = NewGame(pc)
            ' other is the smallest digit absent from pc, so the guess has one hit and two blows;
            ' pc 3,7,1,5 gives 7310.
            Dim other = Enumerable.Range(0, 10).First(Function(d) Not pc.Contains(d))
            Guess(form, String.Join("", pc(1), pc(0), pc(2), other))
            Assert.Equal({"1回目 ヒット　1 ブロー　2"}, Answer(AddressOf form.判定ToolStripMenuItem.PerformClick))
            ' Judging again without a new guess repeats the result with the count raised; 開始
            ' resets the count to 1.
            Assert.Equal({"2回目 ヒット　1 ブロー　2"}, Answer(AddressOf form.判定ToolStripMenuItem.PerformClick))
            form.開始ToolStripMenuItem.PerformClick()
            Assert.StartsWith("1回目", Answer(AddressOf form.判定ToolStripMenuItem.PerformClick)(0))
        End Using
    End Sub

    <Fact>
    Public Sub 正解すると回数の評価と再挑戦を聞く()
        Dim pc() As Integer = Nothing
        Using form = NewGame(pc)
            For n = 1 To 7
                ' はいの後は新しい数字で 1回目から。n - 1 回外してから当てる
                For k = 1 To n - 1
                    ' Rotating the digits left puts every digit in a wrong position: four blows,
                    ' no hits.
                    Guess(form, String.Join("", pc(1), pc(2), pc(3), pc(0)))
                    Assert.Equal({k & "回目 ヒット　0 ブロー　4"}, Answer(AddressOf form.判定ToolStripMenuItem.PerformClick))
                Next
                Guess(form, String.Concat(pc))
                Dim rating = If(n <= 3, "あなたはすごい勘の持ち主です", If(n <= 6, "あなたは凡人並みです", "もう少し頑張りましょう"))
                ' A correct guess raises the result, the rating and the retry question in that
                ' order; Yes keeps the form visible, No in the seventh round leaves it hidden.
                Dim seen = Answer(AddressOf form.判定ToolStripMenuItem.PerformClick,
                               DialogResult.OK, DialogResult.OK, If(n < 7, DialogResult.Yes, DialogResult.No))
                Assert.Equal({n & "回目 ヒット　4 ブロー　0", ":" & rating, "マスターマインド:再挑戦しますか?"}, seen)
                Assert.Equal(n < 7, form.Visible)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub 起動した画面で中止はいいえで続けはいで正解を出して終わる()
        ' プログラムと同じく My.MyApplication が Form1 を開く
        Dim seen As New List(Of String)
        Dim pc() As Integer = Nothing
        ' MyApplication.Run blocks until the application ends, so this timer performs the steps
        ' once the startup form is open.
        Dim start As New Timer With {.Interval = 50}
        AddHandler start.Tick, Sub()
                                   ' Stopped first so later ticks don't repeat the steps while
                                   ' nested dialogs pump messages.
                                   start.Stop()
                                   Dim form = CType(Application.OpenForms(0), Form1)
                                   form.開始ToolStripMenuItem.PerformClick()
                                   pc = Digits(form)
                                   ' 先頭が 0 の数字になるまで開始し直す
                                   For k = 1 To 1000
                                       If pc(0) = 0 Then Exit For
                                       form.開始ToolStripMenuItem.PerformClick()
                                   Next
                                   ' No to the give-up question keeps the form visible; Yes then
                                   ' shows the answer and ends the application, leaving no open
                                   ' forms.
                                   seen.AddRange(Answer(AddressOf form.終了ToolStripMenuItem.PerformClick, DialogResult.No))
                                   seen.Add("表示中:" & form.Visible)
                                   seen.AddRange(Answer(AddressOf form.終了ToolStripMenuItem.PerformClick, DialogResult.Yes))
                               End Sub
        start.Start()
        Call New Global.Master_Mind.My.MyApplication().Run(New String() {})
        Assert.Equal({"マスターマインド:ギプアップしますか？", "表示中:True", "マスターマインド:ギプアップしますか？", ":正解は" & String.Join("", pc) & "でした"}, seen)
        Assert.Empty(Application.OpenForms)
    End Sub

End Class
