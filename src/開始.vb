''' <summary>
''' Main menu window for the backup tool. On first activation it fills an eight-column table, shown
''' in DataGrid0 through a table style, with one row per non-empty RegWqFF entry: source and
''' destination, destination free space, a 対象/今回対象外 status and the generation folder. A right-click
''' on a row toggles that entry's RegWqSkip flag. Menu items open the settings, backup, option,
''' generation and volume-rename forms, and this form is minimized or hidden while they are used.
''' Starting a backup depends on Sw_Settei_Ari, which the activation pass sets.
''' </summary>
Public Class 開始
    Private Sub 終わりToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終わりToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub バックアップの開始ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バックアップの開始ToolStripMenuItem.Click

        ' Sw_Settei_Ari becomes True in 開始_Activated only when some RegWqFF entry is non-empty, so
        ' with nothing configured the user goes to the settings form instead.
        If Sw_Settei_Ari = False Then
            MsgBox("バックアップの設定がされていませんので「バックアップの設定」から開始します。")
            バックアップ対象設定.Show()
            Return
        Else
            バックアップ処理.Show()
            ' The menu form is only minimized, so it stays open while バックアップ処理 runs.
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub
    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
        Dim vr As Version = New Version(Application.ProductVersion)
        Ver.Text = " Version " & vr.Major & "." & vr.Minor & "." & vr.Build
        RegVerNo = Ver.Text

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Call Reg_Get()


        '####################################################################################
        DataGrid0.SetDataBinding(GDGV0D, "Gtbl0")
        ' This generation table has six columns and gets no table style in this constructor.
        GDGV0D = New DataSet("GDt0")
        GDGV0T = New DataTable("GTbl0")

        GDGV0C1 = GDGV0T.Columns.Add("From")
        GDGV0C1V = GDGV0T.Columns.Add("FromVol")
        GDGV0C2 = GDGV0T.Columns.Add("To")
        GDGV0C2V = GDGV0T.Columns.Add("ToVol")
        GDGV0C3f = GDGV0T.Columns.Add("GenFol")
        GDGV0C3V = GDGV0T.Columns.Add("GenVol")
        GDGV0D.Tables.Add(GDGV0T)
        DataGrid0.RowHeaderWidth = 25
        '################
        DataGrid0.SetDataBinding(DGV0D, "tbl0")
        ' The column order matters because 開始_Activated adds rows by position in this order, and
        ' DataGrid0_MouseUp writes the status to column index 5, "Option".
        DGV0D = New DataSet("Dt0")
        DGV0T = New DataTable("Tbl0")


        DGV0C1 = DGV0T.Columns.Add("From")
        DGV0C1V = DGV0T.Columns.Add("FromVol")
        DGV0C2 = DGV0T.Columns.Add("To")
        DGV0C2V = DGV0T.Columns.Add("ToVol")
        DGV0C2F = DGV0T.Columns.Add("FreeSpace")
        DGV0C3O = DGV0T.Columns.Add("Option")
        DGV0C3F = DGV0T.Columns.Add("SFolder")
        DGV0C3V = DGV0T.Columns.Add("SVolume")
        DGV0D.Tables.Add(DGV0T)

        Tblstyle0 = New DataGridTableStyle
        ' The style applies only to a bound table whose name matches this MappingName, here
        ' "Tbl0".
        Tblstyle0.MappingName = DGV0T.TableName
        DataGrid0.TableStyles.Add(Tblstyle0)
        ' From
        ColStyle1 = New DataGridTextBoxColumn
        ColStyle1.MappingName = "From"
        ColStyle1.HeaderText = "From"
        ColStyle1.Width = 200
        Tblstyle0.GridColumnStyles.Add(ColStyle1)

        Colstyle1V = New DataGridTextBoxColumn
        Colstyle1V.MappingName = "FromVol"
        Colstyle1V.HeaderText = "ボリューム"
        Colstyle1V.Width = 125
        Tblstyle0.GridColumnStyles.Add(Colstyle1V)

        ColStyle2 = New DataGridTextBoxColumn
        ColStyle2.MappingName = "To"
        ColStyle2.HeaderText = "To"
        ColStyle2.Width = 200
        Tblstyle0.GridColumnStyles.Add(ColStyle2)
        'To　ボリューム
        Colstyle2V = New DataGridTextBoxColumn
        Colstyle2V.MappingName = "ToVol"
        Colstyle2V.HeaderText = "ボリューム"
        Colstyle2V.Width = 125
        Tblstyle0.GridColumnStyles.Add(Colstyle2V)
        'To　空容量
        Colstyle2F = New DataGridTextBoxColumn
        Colstyle2F.MappingName = "FreeSpace"
        Colstyle2F.HeaderText = "空容量"
        ' A width of 0 keeps FreeSpace in the table but hides it in the grid.
        Colstyle2F.Width = 0
        Tblstyle0.GridColumnStyles.Add(Colstyle2F)
        'To　オプション要求
        Colstyle3O = New DataGridTextBoxColumn
        Colstyle3O.MappingName = "Option"
        Colstyle3O.HeaderText = "状況"
        Colstyle3O.Width = 162
        Tblstyle0.GridColumnStyles.Add(Colstyle3O)
        'To　世代フォルダー
        Colstyle3F = New DataGridTextBoxColumn
        Colstyle3F.MappingName = "SFolder"
        Colstyle3F.HeaderText = "世代フォルダー"
        Colstyle3F.Width = 160
        Tblstyle0.GridColumnStyles.Add(Colstyle3F)
        'To　世代ボリューム
        Colstyle3V = New DataGridTextBoxColumn
        Colstyle3V.MappingName = "SVolume"
        Colstyle3V.HeaderText = "ボリューム"
        Colstyle3V.Width = 120
        Tblstyle0.GridColumnStyles.Add(Colstyle3V)


    End Sub

    Private Sub ヘルプToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ヘルプToolStripMenuItem.Click
        Dim URL As String = "http://www.sample-soft.example/soft.shtml"
        ' Process.Start with a web address opens it in the system's default handler.
        System.Diagnostics.Process.Start(URL)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The menu form is hidden, not minimized, while 世代管理 is shown.
        Me.Visible = False
        世代管理.Show()
    End Sub

 
    Private Sub 開始_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' This guard makes the table fill only once, so later activations while the flag is True
        ' keep the current rows and the skip choices made by right-click.
        If Swactive_Kaishi = True Then Exit Sub
        Swactive_Kaishi = True
        'バックアップ対象のテーブル（Danger!）
        DGV0T.Clear()
        DataGrid0.Refresh()
        Dim Csum_Size As Long
        Dim Sw As String
        For i = 0 To RegWqFF.GetUpperBound(0)
            If RegWqFF(i) <> "" Then
                Sw_Settei_Ari = True
                If RegWqSkip(i) = "" Then
                    Sw = "対象"
                Else
                    Sw = "今回対象外"
                End If
                ' Drv_Free_Space reports the free space of the destination folder in DrvFreeSize,
                ' and an empty result is shown as 電源オフ.
                Call Drv_Free_Space(RegWqTF(i))
                If DrvFreeSize <> "" Then
                    DrvFreeSize = DrvFreeSize.Replace(",", "")
                    Csum_Size = Val(DrvFreeSize)
                    ' Commas are removed and the byte count is scaled to megabytes with rounding
                    ' into the Long, so "12,345,678,901" becomes 12346 and then "12346MB".
                    Csum_Size = Csum_Size * 0.000001
                    DrvFreeSize = Format(Csum_Size, "######") & "MB"
                Else
                    DrvFreeSize = "電源オフ"
                End If
                ' The values follow the column order From, FromVol, To, ToVol, FreeSpace, Option,
                ' SFolder, SVolume.
                DGV0T.Rows.Add(RegWqFF(i), RegWqFV(i), RegWqTF(i), RegWqTV(i), DrvFreeSize, Sw, RegWqGF(i), RegWqGV(i))
            End If
        Next
        DataGrid0.SetDataBinding(DGV0D, "tbl0")
        ' If the last generation run did not record "NormalEnd", the Day-1 folder under Opt_GenFol
        ' is deleted with all its contents, after a message to the user.
        If Opt_NormalEnd <> "NormalEnd" Then
            Dim SMDF As String = Opt_GenFol & "\Day-1"
            If System.IO.Directory.Exists(SMDF) = True Then
                MsgBox("前回の世代管理処理が正常に終了していません。" & _
                         "日レベルの直近を削除します  " & SMDF)
                Call System.IO.Directory.Delete(SMDF, True)
            End If
        End If

    End Sub

    Private Sub オプション設定ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オプション設定ToolStripMenuItem1.Click

        Me.WindowState = FormWindowState.Minimized
        オプション.Show()
    End Sub

    Private Sub バックアップの設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バックアップの設定ToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
        バックアップ対象設定.Show()
    End Sub

    Private Sub DataGrid0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid0.MouseUp
        ' HitTest returns a negative row outside the cells, and the next checks reject that and
        ' rows past the table.
        Dim ht As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(e.X, e.Y)

        Dim col As Long = ht.Column
        Dim row As Long = ht.Row
        If row >= DGV0T.Rows.Count Then Return
        If row < 0 Then Return
        If e.Button = MouseButtons.Right Then
            ' A non-empty RegWqSkip value such as "<skip>" marks the entry as excluded this time.
            ' The grid row number is used directly as the array index, and column 5 shows the same
            ' status text that 開始_Activated writes.
            If RegWqSkip(row) = "" Then
                DataGrid0.Item(row, 5) = "今回対象外"
                RegWqSkip(row) = "<skip>"
            Else
                DataGrid0.Item(row, 5) = "対象"
                RegWqSkip(row) = ""
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The menu form is disabled and hidden while ボリューム名変更 is open.
        Me.Enabled = False
        Me.Visible = False
        ボリューム名変更.Show()
    End Sub


End Class
