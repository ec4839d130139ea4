<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ゲームToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.開始ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.判定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton2 = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ゲームToolStripMenuItem, Me.判定ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(252, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ゲームToolStripMenuItem
        '
        Me.ゲームToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開始ToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ゲームToolStripMenuItem.Name = "ゲームToolStripMenuItem"
        Me.ゲームToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.ゲームToolStripMenuItem.Text = "ゲーム"
        '
        '開始ToolStripMenuItem
        '
        Me.開始ToolStripMenuItem.Name = "開始ToolStripMenuItem"
        Me.開始ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.開始ToolStripMenuItem.Text = "開始"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.終了ToolStripMenuItem.Text = "中止"
        '
        '判定ToolStripMenuItem
        '
        Me.判定ToolStripMenuItem.Name = "判定ToolStripMenuItem"
        Me.判定ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.判定ToolStripMenuItem.Text = "判定"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "予想数値は"
        '
        'TextBox1
        '
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox1.Location = New System.Drawing.Point(117, 38)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(99, 19)
        Me.TextBox1.TabIndex = 2
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(38, 84)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(79, 24)
        Me.OkButton.TabIndex = 3
        Me.OkButton.Text = "ＯＫ"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton2
        '
        Me.CancelButton2.Location = New System.Drawing.Point(141, 85)
        Me.CancelButton2.Name = "CancelButton2"
        Me.CancelButton2.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton2.TabIndex = 4
        Me.CancelButton2.Text = "キャンセル"
        Me.CancelButton2.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 151)
        Me.Controls.Add(Me.CancelButton2)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "マスターマインド"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ゲームToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開始ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 判定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button

End Class
