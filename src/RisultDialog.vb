''' <summary>
''' Shows the result of one judgement: the caller sets N, Hit and Blow before showing it, and Load
''' writes them into the three labels.
''' </summary>
Public Class RisultDialog

    Public N As Integer     '判定の回数
    Public Hit As Integer   'ヒット数
    Public Blow As Integer  'ブロー数

    Private Sub RisultDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = N & "回目"
        Label2.Text = "ヒット　" & Hit
        Label3.Text = "ブロー　" & Blow
    End Sub

End Class
