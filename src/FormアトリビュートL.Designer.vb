<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormアトリビュートL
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
        Me.Txt物理 = New System.Windows.Forms.TextBox()
        Me.Txt名称 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lblエンティティ = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt前提 = New System.Windows.Forms.TextBox()
        Me.Txtロック = New System.Windows.Forms.TextBox()
        Me.Txt計算式 = New System.Windows.Forms.TextBox()
        Me.Radio一般 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Radio複写 = New System.Windows.Forms.RadioButton()
        Me.Radio導出 = New System.Windows.Forms.RadioButton()
        Me.BtnCANCEL = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Labelサイズ = New System.Windows.Forms.Label()
        Me.Txtサイズ = New System.Windows.Forms.TextBox()
        Me.Txt備考 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Text形式 = New System.Windows.Forms.TextBox()
        Me.Comboサド = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label少数 = New System.Windows.Forms.Label()
        Me.Txt少数 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioNull = New System.Windows.Forms.RadioButton()
        Me.RadioNotNull = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt物理
        '
        Me.Txt物理.AcceptsTab = True
        Me.Txt物理.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt物理.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Txt物理.Location = New System.Drawing.Point(169, 492)
        Me.Txt物理.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txt物理.Name = "Txt物理"
        Me.Txt物理.Size = New System.Drawing.Size(943, 34)
        Me.Txt物理.TabIndex = 14
        '
        'Txt名称
        '
        Me.Txt名称.AcceptsTab = True
        Me.Txt名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Txt名称.Location = New System.Drawing.Point(147, 38)
        Me.Txt名称.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txt名称.Name = "Txt名称"
        Me.Txt名称.Size = New System.Drawing.Size(943, 34)
        Me.Txt名称.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(44, 502)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 21)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "物理名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lblエンティティ
        '
        Me.Lblエンティティ.AutoSize = True
        Me.Lblエンティティ.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lblエンティティ.Location = New System.Drawing.Point(22, 49)
        Me.Lblエンティティ.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Lblエンティティ.Name = "Lblエンティティ"
        Me.Lblエンティティ.Size = New System.Drawing.Size(98, 21)
        Me.Lblエンティティ.TabIndex = 15
        Me.Lblエンティティ.Text = "論理名称"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(27, 82)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 21)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "データ形式"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 742)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 21)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "前提"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(44, 878)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 21)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "ロック情報"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(44, 1015)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 21)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "計算式"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt前提
        '
        Me.Txt前提.AcceptsReturn = True
        Me.Txt前提.AcceptsTab = True
        Me.Txt前提.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt前提.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Txt前提.Location = New System.Drawing.Point(169, 742)
        Me.Txt前提.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txt前提.Multiline = True
        Me.Txt前提.Name = "Txt前提"
        Me.Txt前提.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txt前提.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt前提.Size = New System.Drawing.Size(954, 123)
        Me.Txt前提.TabIndex = 23
        '
        'Txtロック
        '
        Me.Txtロック.AcceptsReturn = True
        Me.Txtロック.AcceptsTab = True
        Me.Txtロック.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txtロック.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Txtロック.Location = New System.Drawing.Point(169, 878)
        Me.Txtロック.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txtロック.Multiline = True
        Me.Txtロック.Name = "Txtロック"
        Me.Txtロック.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtロック.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtロック.Size = New System.Drawing.Size(954, 123)
        Me.Txtロック.TabIndex = 24
        '
        'Txt計算式
        '
        Me.Txt計算式.AcceptsReturn = True
        Me.Txt計算式.AcceptsTab = True
        Me.Txt計算式.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt計算式.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Txt計算式.Location = New System.Drawing.Point(169, 1015)
        Me.Txt計算式.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txt計算式.Multiline = True
        Me.Txt計算式.Name = "Txt計算式"
        Me.Txt計算式.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txt計算式.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt計算式.Size = New System.Drawing.Size(954, 123)
        Me.Txt計算式.TabIndex = 25
        '
        'Radio一般
        '
        Me.Radio一般.AutoSize = True
        Me.Radio一般.Location = New System.Drawing.Point(40, 32)
        Me.Radio一般.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Radio一般.Name = "Radio一般"
        Me.Radio一般.Size = New System.Drawing.Size(119, 25)
        Me.Radio一般.TabIndex = 26
        Me.Radio一般.TabStop = True
        Me.Radio一般.Tag = ""
        Me.Radio一般.Text = "一般項目"
        Me.Radio一般.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Radio複写)
        Me.GroupBox1.Controls.Add(Me.Radio導出)
        Me.GroupBox1.Controls.Add(Me.Radio一般)
        Me.GroupBox1.Location = New System.Drawing.Point(876, 558)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(244, 156)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "項目区分"
        '
        'Radio複写
        '
        Me.Radio複写.AutoSize = True
        Me.Radio複写.Location = New System.Drawing.Point(40, 108)
        Me.Radio複写.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Radio複写.Name = "Radio複写"
        Me.Radio複写.Size = New System.Drawing.Size(155, 25)
        Me.Radio複写.TabIndex = 28
        Me.Radio複写.TabStop = True
        Me.Radio複写.Text = "重複項目（C）"
        Me.Radio複写.UseVisualStyleBackColor = True
        '
        'Radio導出
        '
        Me.Radio導出.AutoSize = True
        Me.Radio導出.Location = New System.Drawing.Point(40, 70)
        Me.Radio導出.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Radio導出.Name = "Radio導出"
        Me.Radio導出.Size = New System.Drawing.Size(150, 25)
        Me.Radio導出.TabIndex = 27
        Me.Radio導出.TabStop = True
        Me.Radio導出.Text = "計算項目（D)"
        Me.Radio導出.UseVisualStyleBackColor = True
        '
        'BtnCANCEL
        '
        Me.BtnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCANCEL.Location = New System.Drawing.Point(656, 1152)
        Me.BtnCANCEL.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.BtnCANCEL.Name = "BtnCANCEL"
        Me.BtnCANCEL.Size = New System.Drawing.Size(125, 60)
        Me.BtnCANCEL.TabIndex = 29
        Me.BtnCANCEL.Text = "CANCEL"
        Me.BtnCANCEL.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(506, 1152)
        Me.BtnOK.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(125, 60)
        Me.BtnOK.TabIndex = 28
        Me.BtnOK.Text = "ＯＫ"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(44, 782)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 21)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "(制約・束縛)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Labelサイズ
        '
        Me.Labelサイズ.AutoSize = True
        Me.Labelサイズ.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Labelサイズ.Location = New System.Drawing.Point(27, 128)
        Me.Labelサイズ.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Labelサイズ.Name = "Labelサイズ"
        Me.Labelサイズ.Size = New System.Drawing.Size(70, 21)
        Me.Labelサイズ.TabIndex = 31
        Me.Labelサイズ.Text = "サイズ"
        Me.Labelサイズ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txtサイズ
        '
        Me.Txtサイズ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txtサイズ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txtサイズ.Location = New System.Drawing.Point(151, 121)
        Me.Txtサイズ.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txtサイズ.Name = "Txtサイズ"
        Me.Txtサイズ.Size = New System.Drawing.Size(136, 34)
        Me.Txtサイズ.TabIndex = 32
        Me.Txtサイズ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt備考
        '
        Me.Txt備考.AcceptsReturn = True
        Me.Txt備考.AcceptsTab = True
        Me.Txt備考.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt備考.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Txt備考.Location = New System.Drawing.Point(147, 93)
        Me.Txt備考.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txt備考.Multiline = True
        Me.Txt備考.Name = "Txt備考"
        Me.Txt備考.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txt備考.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt備考.Size = New System.Drawing.Size(943, 354)
        Me.Txt備考.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 105)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 21)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "備考"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Txt備考)
        Me.GroupBox2.Controls.Add(Me.Txt名称)
        Me.GroupBox2.Controls.Add(Me.Lblエンティティ)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(22, 21)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(1104, 460)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "共通項目 (同一アトリビュートは同期変更されます。)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Text形式)
        Me.GroupBox3.Controls.Add(Me.Comboサド)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label少数)
        Me.GroupBox3.Controls.Add(Me.Txt少数)
        Me.GroupBox3.Controls.Add(Me.Txtサイズ)
        Me.GroupBox3.Controls.Add(Me.Labelサイズ)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(28, 548)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(547, 184)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "共通項目 (同一アトリビュートは同期変更されます。)"
        '
        'Text形式
        '
        Me.Text形式.AcceptsTab = True
        Me.Text形式.Enabled = False
        Me.Text形式.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text形式.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Text形式.Location = New System.Drawing.Point(151, 72)
        Me.Text形式.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Text形式.Name = "Text形式"
        Me.Text形式.Size = New System.Drawing.Size(376, 34)
        Me.Text形式.TabIndex = 38
        '
        'Comboサド
        '
        Me.Comboサド.FormattingEnabled = True
        Me.Comboサド.Location = New System.Drawing.Point(151, 33)
        Me.Comboサド.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Comboサド.Name = "Comboサド"
        Me.Comboサド.Size = New System.Drawing.Size(376, 29)
        Me.Comboサド.TabIndex = 36
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(27, 41)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 21)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "ドメイン"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label少数
        '
        Me.Label少数.AutoSize = True
        Me.Label少数.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label少数.Location = New System.Drawing.Point(373, 128)
        Me.Label少数.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label少数.Name = "Label少数"
        Me.Label少数.Size = New System.Drawing.Size(76, 21)
        Me.Label少数.TabIndex = 34
        Me.Label少数.Text = "少数桁"
        Me.Label少数.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt少数
        '
        Me.Txt少数.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt少数.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt少数.Location = New System.Drawing.Point(458, 121)
        Me.Txt少数.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Txt少数.Name = "Txt少数"
        Me.Txt少数.Size = New System.Drawing.Size(69, 34)
        Me.Txt少数.TabIndex = 33
        Me.Txt少数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioNull)
        Me.GroupBox4.Controls.Add(Me.RadioNotNull)
        Me.GroupBox4.Location = New System.Drawing.Point(719, 581)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(158, 122)
        Me.GroupBox4.TabIndex = 37
        Me.GroupBox4.TabStop = False
        '
        'RadioNull
        '
        Me.RadioNull.AutoSize = True
        Me.RadioNull.Location = New System.Drawing.Point(4, 70)
        Me.RadioNull.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.RadioNull.Name = "RadioNull"
        Me.RadioNull.Size = New System.Drawing.Size(67, 25)
        Me.RadioNull.TabIndex = 38
        Me.RadioNull.TabStop = True
        Me.RadioNull.Text = "Null"
        Me.RadioNull.UseVisualStyleBackColor = True
        '
        'RadioNotNull
        '
        Me.RadioNotNull.AutoSize = True
        Me.RadioNotNull.Location = New System.Drawing.Point(4, 32)
        Me.RadioNotNull.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.RadioNotNull.Name = "RadioNotNull"
        Me.RadioNotNull.Size = New System.Drawing.Size(98, 25)
        Me.RadioNotNull.TabIndex = 0
        Me.RadioNotNull.TabStop = True
        Me.RadioNotNull.Text = "NotNull"
        Me.RadioNotNull.UseVisualStyleBackColor = True
        '
        'FormアトリビュートL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCANCEL
        Me.ClientSize = New System.Drawing.Size(1148, 1232)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtnCANCEL)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Txt計算式)
        Me.Controls.Add(Me.Txtロック)
        Me.Controls.Add(Me.Txt前提)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt物理)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Name = "FormアトリビュートL"
        Me.Text = "アトリビュートリスト"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txt物理 As System.Windows.Forms.TextBox
    Friend WithEvents Txt名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lblエンティティ As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt前提 As System.Windows.Forms.TextBox
    Friend WithEvents Txtロック As System.Windows.Forms.TextBox
    Friend WithEvents Txt計算式 As System.Windows.Forms.TextBox
    Friend WithEvents Radio一般 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Radio複写 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio導出 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCANCEL As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Labelサイズ As System.Windows.Forms.Label
    Friend WithEvents Txtサイズ As System.Windows.Forms.TextBox
    Friend WithEvents Txt備考 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioNull As System.Windows.Forms.RadioButton
    Friend WithEvents RadioNotNull As System.Windows.Forms.RadioButton
    Friend WithEvents Label少数 As System.Windows.Forms.Label
    Friend WithEvents Txt少数 As System.Windows.Forms.TextBox
    Friend WithEvents Comboサド As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text形式 As System.Windows.Forms.TextBox
End Class
