<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form物理チェック一覧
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
        Me.ListV検索 = New System.Windows.Forms.ListView()
        Me.Button再確認 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListV検索
        '
        Me.ListV検索.Location = New System.Drawing.Point(12, 41)
        Me.ListV検索.Name = "ListV検索"
        Me.ListV検索.Size = New System.Drawing.Size(805, 292)
        Me.ListV検索.TabIndex = 4
        Me.ListV検索.UseCompatibleStateImageBehavior = False
        '
        'Button再確認
        '
        Me.Button再確認.Location = New System.Drawing.Point(273, 12)
        Me.Button再確認.Name = "Button再確認"
        Me.Button再確認.Size = New System.Drawing.Size(75, 23)
        Me.Button再確認.TabIndex = 5
        Me.Button再確認.Text = "再チェック"
        Me.Button再確認.UseVisualStyleBackColor = True
        '
        'Form物理チェック一覧
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 345)
        Me.Controls.Add(Me.Button再確認)
        Me.Controls.Add(Me.ListV検索)
        Me.Name = "Form物理チェック一覧"
        Me.Text = "物理チェックリスト"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListV検索 As System.Windows.Forms.ListView
    Friend WithEvents Button再確認 As System.Windows.Forms.Button
End Class
