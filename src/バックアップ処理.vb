''' <summary>
''' Shows a form that runs each registered backup job once, shortly after the form opens, and
''' reports the results in a grid. The constructor builds the grid columns and starts Timer1. Load
''' fills one row per job. The first timer tick turns the timer off and calls Start_BackUp. For each
''' job, Start_BackUp shows a running or skipped row, copies with Back_Up_Jikko, runs
''' Delete_Restore_Shori, then replaces the row with the counts and the destination's free space.
''' Depending on Reg_Start and on whether any file changed, the run ends there or opens 世代管理処理実行 and
''' hides this form.
''' </summary>
Public Class バックアップ処理
    ''' <summary>
    ''' Set to True when any job reports a copied or deleted file; if it stays False, generation
    ''' processing is not offered.
    ''' </summary>
    Dim SW_Backup_Jikko As Boolean
    Private Sub バックアップ指定の変更ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        バックアップ対象設定.Show()

    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        DataGrid2.Width = 930
        ' The style only applies if MappingName matches the bound table's name, and each column's
        ' MappingName must match a column in DGV0T.
        Tblstyle0 = New DataGridTableStyle
        Tblstyle0.MappingName = DGV0T.TableName
        DataGrid2.TableStyles.Add(Tblstyle0)

        ColStyle1 = New DataGridTextBoxColumn
        ColStyle1.MappingName = "From"
        ColStyle1.HeaderText = "バックアップ元フォルダ"
        ColStyle1.Width = 250
        Tblstyle0.GridColumnStyles.Add(ColStyle1)

        Colstyle1V = New DataGridTextBoxColumn
        Colstyle1V.MappingName = "FromVol"
        Colstyle1V.HeaderText = "ボリューム名"
        Colstyle1V.Width = 120
        Tblstyle0.GridColumnStyles.Add(Colstyle1V)

        ColStyle2 = New DataGridTextBoxColumn
        ColStyle2.MappingName = "To"
        ColStyle2.HeaderText = "バックアップ先フォルダ"
        ColStyle2.Width = 160
        Tblstyle0.GridColumnStyles.Add(ColStyle2)

        Colstyle2V = New DataGridTextBoxColumn
        Colstyle2V.MappingName = "ToVol"
        Colstyle2V.HeaderText = "ボリューム名"
        Colstyle2V.Width = 100
        Tblstyle0.GridColumnStyles.Add(Colstyle2V)

        Colstyle2F = New DataGridTextBoxColumn
        Colstyle2F.MappingName = "FreeSpace"
        Colstyle2F.HeaderText = "空容量"
        Colstyle2F.Width = 80
        Tblstyle0.GridColumnStyles.Add(Colstyle2F)

        Colstyle3O = New DataGridTextBoxColumn
        Colstyle3O.MappingName = "Option"
        Colstyle3O.HeaderText = "状況"
        Colstyle3O.Width = 180
        Tblstyle0.GridColumnStyles.Add(Colstyle3O)

        Colstyle3F = New DataGridTextBoxColumn
        Colstyle3F.MappingName = "SedaiFolder"
        Colstyle3F.HeaderText = "SFolder"
        ' A width of 0 keeps the SedaiFolder and SedaiVolumen columns bound but hidden; the same
        ' applies to the next column.
        Colstyle3F.Width = 0
        Tblstyle0.GridColumnStyles.Add(Colstyle3F)

        Colstyle3V = New DataGridTextBoxColumn
        Colstyle3V.MappingName = "SedaiVolumen"
        Colstyle3V.HeaderText = "SVolume"
        Colstyle3V.Width = 0
        Tblstyle0.GridColumnStyles.Add(Colstyle3V)

        DGV0T.Clear()
        DataGrid2.Refresh()
        ' The backup starts on the first tick, after the form is shown, instead of inside the
        ' constructor.
        Timer1.Enabled = True
        Me.Cursor = Cursors.WaitCursor
    End Sub
    Private Sub Start_BackUp()

        ListBox1.Refresh()
        DGV0T.Clear()
        DataGrid2.Refresh()
        Linecnt = 0
        BackUpFile = 0
        Label7.Text = Now
        Label5.Text = "現在時刻"

        Label8.Text = Now

        Logical_Dev_Set() 'セット先の論理デバイス名を格納

        'セット処理実施状況の更新
        ListBox1.Items.Insert(0, "       <処理開始>")
        Me.Refresh()

        'DataGrid2.CurrentCellを記憶
        Dim cell As DataGridCell
        cell = DataGrid2.CurrentCell

        ii = 0
        'ジョブの件数分
        jj = 0
        Dim dev_free_byte As Long
        Dim cc_Status As String

        ' ii indexes every slot of RegWqFF, and blank slots are passed over, so the grid row count
        ' can be lower than ii.
        While (ii <= RegWqFF.GetUpperBound(0))
            If RegWqFF(ii) <> "" Then
                'セット先論理デバイスの空容量を求める
                Dim RegWqStatus As String
                RegWqStatus = "実行中"
                If RegWqSkip(ii) <> "<skip>" Then
                    'セット先がオンライン中の時は通常処理

                    Drv_Free_Space(RegWqTF(ii)) 'セット先の空容量を求める
                    ' The free byte count is turned into decimal megabytes. For example,
                    ' "12,345,678,901" becomes 12345678901, times 0.000001 is 12345.678901, which
                    ' rounds to 12346 when stored in the Long, giving "12346MB".
                    DrvFreeSize = DrvFreeSize.Replace(",", "") 'カンマを取り除く
                    dev_free_byte = Val(DrvFreeSize)
                    dev_free_byte = dev_free_byte * 0.000001
                    DrvFreeSize = Format(dev_free_byte, "######") & "MB"
                Else
                    DrvFreeSize = "電源オフ"
                    RegWqStatus = "スキップ"
                End If


                DGV0T.Rows.Add(RegWqFF(ii), RegWqFV(ii), RegWqTF(ii), RegWqTV(ii), DrvFreeSize, RegWqStatus) 'セット状況を書き込み
                DataGrid2.SetDataBinding(DGV0D, "tbl0")
                Label8.Text = Now
                ' Setting CurrentCell to a row a little past the job index keeps the newest rows
                ' scrolled into view.
                cell.RowNumber = ii + 3
                cell.ColumnNumber = 0
                DataGrid2.CurrentCell = cell
                DataGrid2.Refresh()
                Me.Refresh()

                'セット処理の実行
                If RegWqSkip(ii) <> "<skip>" Then

                    'セット元がオンライン中の時は通常処理
                    jj = 1
                    ReDim Preserve DoFrom(jj)
                    DoFrom(jj) = RegWqFF(ii) 'セット元フォルダ

                    'セット先フォルダ
                    DoToFol = RegWqTF(ii) + "\" + DoToFolSuffix + "\" + RegWqFV(ii)
                    Back_Up_Jikko() 'セット処理の実行

                    ' Removes the "実行中" row added above for this job so that it can be added again
                    ' with the result.
                    i = DGV0T.Rows.Count - 1
                    DGV0T.Rows.RemoveAt(i)

                    Dim ds As String
                    Delete_Restore_Shori()
                    Dim ff As Long
                    ' CurDirBkup and DelFileCnt are read here and then reset to 0, so each job
                    ' reports only its own counts.
                    ff = CurDirBkup + DelFileCnt

                    If ff = 0 Then
                        ds = "最新"
                    Else
                        ds = " Backup=" + Format(CurDirBkup, "######") + " Delete=" + Format(DelFileCnt, "######")
                        SW_Backup_Jikko = True
                    End If
                    CurDirBkup = 0
                    DelFileCnt = 0

                    'セット状況を書き込み
                    Drv_Free_Space(RegWqTF(ii)) 'セット先の空容量を求める
                    DrvFreeSize = DrvFreeSize.Replace(",", "") 'カンマを取り除く
                    dev_free_byte = Val(DrvFreeSize)
                    dev_free_byte = dev_free_byte * 0.000001
                    DrvFreeSize = Format(dev_free_byte, "######") & "MB"


                    DGV0T.Rows.Add(RegWqFF(ii), RegWqFV(ii), RegWqTF(ii), RegWqTV(ii), DrvFreeSize, ds)

                End If
                Label8.Text = Now
                Me.Refresh()

            End If
            ii = ii + 1
        End While

        cc_Status = "       <処理完了>"

        ListBox1.Items.Insert(0, cc_Status)

        Label9.Text = BackUpFile
        Label5.Text = "完了時刻"
        Label8.Text = Now
        ' Reached when no job could run. The app restarts instead of going on to generation
        ' processing.
        If jj = 0 Then
            MsgBox("2001 装置の電源が入っていません。電源をいれてしばらく間を置いて再度実行してください。")
            Application.Restart()
            Exit Sub
        End If
        ' With Reg_Start "M" the run ends after copying. "C" asks before starting generation
        ' processing, and "A" starts it without asking. All of these need at least one changed
        ' file.
        If Reg_Start = "M" Then
            Exit Sub
        End If
        If SW_Backup_Jikko = False Then
            MsgBox("今回は更新されたファイルがありませんでしたので世代の更新処理はしません")
            SW_Backup_Jikko = False
            Exit Sub
        End If

        If Reg_Start = "C" Then
            Label10.Text = "処理終了"
            Dim ret As DialogResult = MessageBox.Show("世代管理のバックアップを実行しますか", "実行確認", MessageBoxButtons.YesNo)
            If ret = DialogResult.Yes Then
                世代管理処理実行.Show()
                Me.Visible = False
            End If

        End If

        If Reg_Start = "A" Then

            世代管理処理実行.Show()
            Me.Visible = False
        End If

    End Sub

    Private Sub 戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻るToolStripMenuItem.Click

        ' Disposes this form and brings the 開始 window back to normal size.
        Dispose()
        開始.WindowState = FormWindowState.Normal


    End Sub

    Private Sub 終るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終るToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub バックアップ処理_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Logical_Dev_Set()

        ' Shows every registered job with blank status before the timer starts the real run, which
        ' clears these rows.
        For i = 0 To RegWqFF.GetUpperBound(0)
            If RegWqFF(i) <> "" Then
                DGV0T.Rows.Add(RegWqFF(i), RegWqFV(i), RegWqTF(i), RegWqTV(i), "", "")
            End If
        Next
        Sw_ProType = 1
        DataGrid2.SetDataBinding(DGV0D, "tbl0")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is switched off before the long synchronous backup, so it fires only once.
        Timer1.Enabled = False
        Label10.Text = "処理中"
        Start_BackUp()
        Label10.Text = "処理終了"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Application.Exit()
    End Sub
End Class
