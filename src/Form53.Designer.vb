<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form53
    Inherits Form13

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(323, 142)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 26)
        Me.Button6.TabIndex = 85
        Me.Button6.Text = "グラフ"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Form53
        '
        Me.Controls.Add(Me.Button6)
        Me.Name = "Form53"
        Me.Text = "Form53"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button6 As Button
End Class
