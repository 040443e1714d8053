<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 開始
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Ver = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.バックアップの開始ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バックアップの設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプション設定ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.終わりToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGrid0 = New System.Windows.Forms.DataGrid()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGrid0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 21.73585!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(301, 70)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(329, 37)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "安心バックアップ"
        '
        'Ver
        '
        Me.Ver.AutoSize = True
        Me.Ver.Location = New System.Drawing.Point(836, 70)
        Me.Ver.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ver.Name = "Ver"
        Me.Ver.Size = New System.Drawing.Size(29, 15)
        Me.Ver.TabIndex = 14
        Me.Ver.Text = "Ver"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(836, 102)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "日時　時刻"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バックアップの開始ToolStripMenuItem, Me.バックアップの設定ToolStripMenuItem, Me.オプション設定ToolStripMenuItem1, Me.ToolStripMenuItem1, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.終わりToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1187, 31)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'バックアップの開始ToolStripMenuItem
        '
        Me.バックアップの開始ToolStripMenuItem.Name = "バックアップの開始ToolStripMenuItem"
        Me.バックアップの開始ToolStripMenuItem.Size = New System.Drawing.Size(157, 27)
        Me.バックアップの開始ToolStripMenuItem.Text = "バックアップの開始"
        '
        'バックアップの設定ToolStripMenuItem
        '
        Me.バックアップの設定ToolStripMenuItem.Name = "バックアップの設定ToolStripMenuItem"
        Me.バックアップの設定ToolStripMenuItem.Size = New System.Drawing.Size(157, 27)
        Me.バックアップの設定ToolStripMenuItem.Text = "バックアップの設定"
        '
        'オプション設定ToolStripMenuItem1
        '
        Me.オプション設定ToolStripMenuItem1.Name = "オプション設定ToolStripMenuItem1"
        Me.オプション設定ToolStripMenuItem1.Size = New System.Drawing.Size(127, 27)
        Me.オプション設定ToolStripMenuItem1.Text = "オプション設定"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(187, 27)
        Me.ToolStripMenuItem1.Text = "複数世代のバックアップ"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(157, 27)
        Me.ToolStripMenuItem3.Text = "ボリューム名の変更"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(142, 27)
        Me.ToolStripMenuItem4.Text = "　　　　　　　　"
        '
        '終わりToolStripMenuItem
        '
        Me.終わりToolStripMenuItem.Checked = True
        Me.終わりToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.終わりToolStripMenuItem.Name = "終わりToolStripMenuItem"
        Me.終わりToolStripMenuItem.Size = New System.Drawing.Size(52, 27)
        Me.終わりToolStripMenuItem.Text = "終る"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(67, 27)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(53, 158)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "バックアップ対象一覧　　"
        '
        'DataGrid0
        '
        Me.DataGrid0.AllowSorting = False
        Me.DataGrid0.AlternatingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGrid0.BackColor = System.Drawing.Color.Khaki
        Me.DataGrid0.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGrid0.CaptionBackColor = System.Drawing.Color.Blue
        Me.DataGrid0.CaptionForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGrid0.CaptionText = "バックアップ指定一覧"
        Me.DataGrid0.DataMember = ""
        Me.DataGrid0.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid0.Location = New System.Drawing.Point(43, 198)
        Me.DataGrid0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGrid0.Name = "DataGrid0"
        Me.DataGrid0.ReadOnly = True
        Me.DataGrid0.Size = New System.Drawing.Size(1121, 338)
        Me.DataGrid0.TabIndex = 19
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(12, 22)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(39, 554)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "使用時の留意事項"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(75, 581)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(923, 15)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "バックアップの処理時間は、初回はすべてが対象になりますので容量が大きいと時間がかかります。二回目以降は変更のあったファイルのみバックアップをとります。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(75, 610)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(811, 15)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "バックアップの実行は、ボリューム名から論理装置を索引して実際の装置を決めます。ボリューム名は固有のものにしておかないと混乱します。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(305, 158)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(784, 15)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "以下のバックアップをとります。行を「右クリック」すると電源オフとみなし今回のみ対象外になります。再度右クリックすると対象に戻りま" & _
            "す。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(125, 639)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(671, 15)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "ボリューム名の付け方は、ヘルプの下段で説明しています。漢字も利用できますからわかりやすい名前にしてください。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(75, 668)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(823, 15)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "世代管理のバックアップの実行は、バックアップを取ったフォルダから行います。日レベル、月レベル、年レベルと順次古いものを確保していきます。"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(125, 695)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(915, 15)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "日レベルの経過分から月レベルに、月レベルの経過分から年レベルに保管していきます。したがって保管世代数を超えるまでは世代バックアップは取られま" & _
            "せん。"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(125, 724)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(533, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "結果として、その日の最初、その月の最初、その年の最初が世代の最初の保管になります。"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(268, 555)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(421, 15)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "詳しくはヘルプ画面からリンクしているマニュアルを参照してください。"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(581, 120)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 17)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "パソコン　ファイル"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(75, 755)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(1036, 15)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "バックアップの実行中(世代管理も含む)に画面をクリックすると一覧の更新がされなくなります。実行は継続していますのでそのままお待ちください。処理時間は容量" & _
            "に左右されます。"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(304, 179)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(599, 15)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "装置の電源オフ、媒体の取り外し、媒体の未装填は自動的に今回のバックアップの対象外になります。"
        '
        '開始
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Wheat
        Me.ClientSize = New System.Drawing.Size(1187, 788)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DataGrid0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Ver)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "開始"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "安心バックアップ　開始"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGrid0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Ver As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents バックアップの設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バックアップの開始ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終わりToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGrid0 As System.Windows.Forms.DataGrid
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプション設定ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

End Class
