''' <summary>
''' Runs a four-digit guessing game on one form. Starting picks four different digits into pcNum and
''' packs them into X. The OK button checks the typed guess and keeps it in myNum. Judging compares
''' myNum with pcNum, counts the try in n, and shows hits and blows in RisultDialog. Four hits lead
''' to Risult, which rates the try count and then either closes the form or starts again through the
''' start handler. Judging reads whatever pcNum and myNum hold at the time, so it relies on start
''' and OK having run first.
''' </summary>
Public Class Form1

    '乱数用配列（X,X,X,X）
    Dim pcNum(3) As Integer
    Dim myNum(3) As Char
    ''' <summary>
    ''' Number of judgements in the current game; start resets it to 0 and Risult rates the player
    ''' by it.
    ''' </summary>
    Dim n As Integer
    Dim hit As Integer
    Dim blow As Integer
    ''' <summary>
    ''' The answer as one integer, used only by the give-up message.
    ''' </summary>
    Dim X As Integer

    Private Sub 開始ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開始ToolStripMenuItem.Click
        Dim i As Integer  '配列用変数（i)  
        Dim j As Integer  '配列用変数(j)
        Dim y As Integer   '乱数用変数y

        n = 0

        '乱数の初期化
        Randomize()

        i = 0

        ' Draws digits until four different ones are stored; a repeated digit is thrown away and
        ' drawn again. Values left in pcNum from an earlier game don't matter, because only
        ' indices below i are checked.
        Do

            y = Math.Floor(Rnd() * 10) '0から9までの整数がyに入る 

            For j = 0 To i - 1
                If y = pcNum(j) Then
                    Exit For
                End If
            Next j

            ' j reaches i only when the For loop ran to the end without a match. For example, with
            ' pcNum 4,7 and i = 2, drawing 7 exits at j = 1, so nothing is stored.
            If j >= i Then
                pcNum(i) = y
                i = i + 1
                If i > 3 Then
                    Exit Do
                End If
            End If
        Loop

        X = 0
        For i = 0 To 3
            ' Packs the digits into one number, e.g. 0,3,5,7 gives 357; the give-up message
            ' shows it with four places, so a leading zero is not lost.
            X = X + pcNum(i) * 10 ^ (3 - i)
        Next i

    End Sub

    Private Sub 中止ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Dim Result As DialogResult = MessageBox.Show("ギプアップしますか？", _
                                   "マスターマインド", _
                                   MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question)

        ' On Yes the answer is shown and the program ends; on No the game goes on unchanged.
        If Result = Windows.Forms.DialogResult.Yes Then
            MessageBox.Show("正解は" & Format(X, "0000") & "でした")
            Application.Exit()
        End If

    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim i As Integer  '配列用変数（i)  
        Dim j As Integer  '配列用変数(j)
        Dim temp As String
        Dim an As Boolean
        ' Copied before the loop, because the loop overwrites myNum one character at a time and a
        ' rejected guess would otherwise leave it half-changed.
        Dim lastNum() As Char = CType(myNum.Clone(), Char())  '受け付けた前回の予想

        temp = TextBox1.Text

        an = True

        If temp.Length <> 4 Then
            MessageBox.Show("4文字で入力してください", _
                            "警告", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)

            TextBox1.Focus()
            TextBox1.Clear()
            an = False

        Else

            For i = 0 To temp.Length - 1
                ' myNum keeps the characters of the last guess accepted, and 判定 scores those;
                ' a rejected guess puts the one before back.
                myNum(i) = temp(i)

                If Not Char.IsDigit(myNum(i)) Then
                    MessageBox.Show("数字以外の文字が入ってます", _
                                       "警告", _
                                       MessageBoxButtons.OK, _
                                       MessageBoxIcon.Error)
                    TextBox1.Focus()
                    TextBox1.Clear()
                    an = False
                    Exit For
                End If

                '同一数字入力チェック
                For j = 0 To i - 1
                    ' Compares only with earlier characters, so "1231" fails at i = 3 against
                    ' myNum(0).
                    If myNum(i) = myNum(j) Then
                        MessageBox.Show("同一数字が入ってます", _
                                       "警告", _
                                       MessageBoxButtons.OK, _
                                       MessageBoxIcon.Error)
                        TextBox1.Focus()
                        TextBox1.Clear()
                        an = False
                        Exit For
                    End If
                Next j

                ' The inner Exit For leaves only the j loop, so this check stops the i loop as
                ' well.
                If an = False Then
                    Exit For
                End If

            Next i

            If an = False Then
                myNum = lastNum
            End If

        End If

        ' Every error path has already cleared the box, so this clears it only for an accepted
        ' guess.
        If an = True Then

            TextBox1.Focus()
            TextBox1.Clear()

        End If

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton2.Click

        ' Only the text box is cleared; the last accepted guess in myNum stays as it is.
        TextBox1.Focus()
        TextBox1.Clear()
    End Sub

    Private Sub 判定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 判定ToolStripMenuItem.Click
        Dim i As Integer    '予想の i 桁目
        Dim y As Integer    '正解の y 桁目

        ' Every judgement counts as a try, whether or not the guess changed since the last one.
        n = n + 1
        '初期化
        hit = 0
        blow = 0

        Dim resultdiag As New RisultDialog

        ' Both sides hold different digits, so each guess character matches at most one answer
        ' digit. For example, answer 1,2,3,4 and guess "1324" give hit 2 (1 and 4) and blow 2 (3
        ' and 2). Before any guess is accepted, myNum holds Chr(0), so nothing matches.
        For i = 0 To 3
            For y = 0 To 3
                ' Turns the answer digit into its character, for example 7 into "7", so it can be
                ' compared with the typed text.
                If (myNum(i) = Chr(Asc("0") + pcNum(y))) Then
                    If i = y Then
                        hit = hit + 1
                    Else
                        blow = blow + 1
                    End If
                End If
            Next y
        Next i

        resultdiag.N = n
        resultdiag.Hit = hit
        resultdiag.Blow = blow

        resultdiag.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        resultdiag.Dispose()

        If hit = 4 Then
            Risult()
        End If

    End Sub

    Private Sub Risult()
        Dim stringData As String

        ' Three or fewer tries get the top message; for example, n = 5 gets the middle one and n =
        ' 7 the last.
        Select Case n
            Case Is <= 3
                stringData = "あなたはすごい勘の持ち主です"
            Case 4 To 6
                stringData = "あなたは凡人並みです"
            Case Else
                stringData = "もう少し頑張りましょう"
        End Select

        MessageBox.Show(stringData)

        Dim retry = MessageBox.Show("再挑戦しますか?", _
                        "マスターマインド", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question)

        If retry = Windows.Forms.DialogResult.No Then
            Me.Close()
        Else
            '新しい数字を選び、回数を 0 に戻す
            開始ToolStripMenuItem_Click(Me, EventArgs.Empty)
        End If

    End Sub

End Class
