Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form は基本クラスを上書きしてコンポーネントの一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TXT_TITLE As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TXT_TITLE = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(240, 48)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "start"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'TXT_TITLE
        '
        Me.TXT_TITLE.Location = New System.Drawing.Point(8, 8)
        Me.TXT_TITLE.Name = "TXT_TITLE"
        Me.TXT_TITLE.Size = New System.Drawing.Size(232, 19)
        Me.TXT_TITLE.TabIndex = 1
        Me.TXT_TITLE.Text = "Warcraft III"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(248, 86)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TXT_TITLE, Me.Button1})
        Me.Name = "Form1"
        Me.Text = "マウスの移動範囲制限 by example-user"
        Me.ResumeLayout(False)

    End Sub

End Class
