''' <summary>
''' Lets the user build a list of backup pairs, each a source folder and a destination folder with
''' their volume labels, shown in DataGrid0 over table DGV0T. The constructor fills the grid from
''' the parallel RegWq arrays and from the saved destination. Button1 queues sources in ListBox1 as
''' "path|label", Button2 sets the single destination, and Button3 turns every queued source into a
''' grid row paired with that destination. Right clicks remove queued sources or grid rows, and each
''' grid change sets SwModify. On the return menu, if SwModify is set and the user confirms, the
''' grid rows are written back into the arrays and Reg_Put is called before the form closes.
''' </summary>
Public Class バックアップ対象設定
    Dim PathnmTO As String
    Dim PathnmFROM As String
    ''' <summary>
    ''' Set only when grid rows are added or deleted, and cleared when the form is left, so the save
    ''' prompt appears only after a real change.
    ''' </summary>
    Dim SwModify As Boolean = False
    Dim w As String
    Dim Witem As String
    Dim i As Long
    Dim il As Long

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()


        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Tblstyle0 = New DataGridTableStyle
        ' The style applies only to a table whose name matches DGV0T's, so the column styles below
        ' take effect only when the bound table is DGV0T.
        Tblstyle0.MappingName = DGV0T.TableName

        DataGrid0.TableStyles.Add(Tblstyle0)
        ColStyle1 = New DataGridTextBoxColumn()
        ColStyle1.MappingName = "From"
        ColStyle1.HeaderText = "Fromフォルダー"
        ColStyle1.Width = 180
        Tblstyle0.GridColumnStyles.Add(ColStyle1)

        Colstyle1V = New DataGridTextBoxColumn()
        Colstyle1V.MappingName = "FromVol"
        Colstyle1V.HeaderText = "ボリューム"
        Colstyle1V.Width = 110
        Tblstyle0.GridColumnStyles.Add(Colstyle1V)

        ColStyle2 = New DataGridTextBoxColumn()
        ColStyle2.MappingName = "To"
        ColStyle2.HeaderText = "Toフォルダー"
        ColStyle2.Width = 180
        Tblstyle0.GridColumnStyles.Add(ColStyle2)

        Colstyle2V = New DataGridTextBoxColumn()
        Colstyle2V.MappingName = "ToVol"
        Colstyle2V.HeaderText = "ボリューム"
        Colstyle2V.Width = 110
        Tblstyle0.GridColumnStyles.Add(Colstyle2V)

        Colstyle2F = New DataGridTextBoxColumn()
        Colstyle2F.MappingName = "FreeSpace"
        Colstyle2F.HeaderText = "空容量"
        ' A width of zero keeps the free space column out of view while the row still carries its
        ' slot at index 4.
        Colstyle2F.Width = 0
        Tblstyle0.GridColumnStyles.Add(Colstyle2F)

        Colstyle3O = New DataGridTextBoxColumn()
        Colstyle3O.MappingName = "option"
        Colstyle3O.HeaderText = "世代管理"
        Colstyle3O.Width = 82
        Tblstyle0.GridColumnStyles.Add(Colstyle3O)


        Colstyle3F = New DataGridTextBoxColumn()
        Colstyle3F.MappingName = "Sfolder"
        Colstyle3F.HeaderText = "世代フォルダー"
        Colstyle3F.Width = 180
        Tblstyle0.GridColumnStyles.Add(Colstyle3F)

        Colstyle3V = New DataGridTextBoxColumn()
        Colstyle3V.MappingName = "SVolume"
        Colstyle3V.HeaderText = "ボリューム"
        Colstyle3V.Width = 110
        Tblstyle0.GridColumnStyles.Add(Colstyle3V)


        ' Emptying the table first means that rows from the arrays are the only rows present when
        ' the form opens.
        DGV0T.Clear()
        DataGrid0.Refresh()

        Dim sgo As String
        ' The RegWq arrays are parallel: index i of each holds one field of the same backup pair,
        ' and a pair with an empty From entry is skipped.
        For i = 0 To RegWqFF.GetUpperBound(0)
            If RegWqFF(i) <> "" Then
                sgo = ""
                ' The generation column shows 世代管理 when either the generation folder or the
                ' generation option is non-empty, so a pair with only one of them still appears as
                ' managed.
                If RegWqGF(i) <> "" Then sgo = "世代管理"
                If RegWqGO(i) <> "" Then sgo = "世代管理"

                ' The values follow the grid column order: From, FromVol, To, ToVol, an empty
                ' FreeSpace, option, Sfolder, SVolume.
                DGV0T.Rows.Add(RegWqFF(i), RegWqFV(i), RegWqTF(i), RegWqTV(i), "", sgo, RegWqGF(i), RegWqGV(i))
            End If

        Next

        DataGrid0.SetDataBinding(DGV0D, "tbl0")

        ' Opt_PathnmTO holds the "path|label" text written by Button2, so the last destination
        ' chosen reappears here.
        backup.Text = Opt_PathnmTO

        開始.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If PathnmFROM <> "" Then FolderBrowserDialog1.SelectedPath = PathnmFROM
        FolderBrowserDialog1.Description = "バックアップ元の装置とフォルダを指定("")"
        FolderBrowserDialog1.ShowDialog()
        PathnmFROM = FolderBrowserDialog1.SelectedPath
        If PathnmFROM = "" Then
            MessageBox.Show("バックアップ元の装置とフォルダを指定してください", "バックアップ元のフォルダ指定", MessageBoxButtons.OKCancel)
            Exit Sub
        End If

        Dim w As String = ""
        ' Splitting "D:\Docs" on the colon gives "D" as the first part, which DriveInfo accepts as
        ' a drive name.
        Wq = Split(PathnmFROM, ":")
        If Wq.Length > 0 Then
            Dim DI As New System.IO.DriveInfo(Wq(0))
            w = DI.VolumeLabel
            ' A label equal to ボリューム is treated as if the drive had no label.
            If w = "ボリューム" Then w = ""
            ' Drive C with no usable label is given SYSTEM, so the system drive never triggers the
            ' message below.
            If w = "" And Wq(0) = "C" Then w = "SYSTEM"

            If w = "" Then
                MsgBox("装置　" + Wq(0) + " には　ボリューム名が付けられていません。ヘルプを参照してボリューム名をつけてください")
                Exit Sub
            End If
        End If

        ' Appending "|label" to the path lets Button3 later split the entry back into path and
        ' volume.
        w = "|" + w

        ListBox1.Items.Add(PathnmFROM + w)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If PathnmTO <> "" Then FolderBrowserDialog1.SelectedPath = PathnmTO
        FolderBrowserDialog1.Description = "バックアップ先の装置とフォルダを指定"
        FolderBrowserDialog1.ShowDialog()
        PathnmTO = FolderBrowserDialog1.SelectedPath

        If PathnmTO = "" Then
            MsgBox("バックアップ先の装置とフォルダを指定してください")
            Exit Sub
        End If

        Dim w As String = ""
        Wq = Split(PathnmTO, ":")
        If Wq.Length > 0 Then
            Dim DI As New System.IO.DriveInfo(Wq(0))
            w = DI.VolumeLabel
            If w = "ボリューム" Then w = ""
            If w = "" And Wq(0) = "C" Then w = "SYSTEM"

            If w = "" Then
                MsgBox("装置　" + Wq(0) + " には　ボリューム名が付けられていません。ヘルプを参照してボリューム名をつけてください")
                Exit Sub
            End If
        End If

        w = "|" + w
        ' The destination is stored as "path|label", the same form as the ListBox entries, so
        ' Button3 can join both and split them into four fields.
        backup.Text = PathnmTO + w
        Opt_PathnmTO = backup.Text

    End Sub

    Private Sub ListBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The loop runs backward because each removal shrinks SelectedItems, and a forward
            ' index would skip entries.
            For idx As Long = ListBox1.SelectedItems.Count - 1 To 0 Step -1
                Dim s As String = ListBox1.SelectedItems(idx)
                ListBox1.Items.Remove(s)
            Next

        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim item1 As String
        Dim item2 As String
        Dim item3 As String
        Dim item4 As String
        Dim gitem0 As String
        Dim gitem1 As String
        Dim gitem2 As String
        Dim gitem3 As String
        Dim i1 As Long
        Dim i2 As Long
        Dim swhit As Boolean

        If backup.Text = "" Then
            MsgBox("バックアップ先が未設定です")
            Exit Sub
        End If


        ' Selecting every entry makes SelectedItems equal to all queued sources, so each one is
        ' paired with the destination.
        For i1 = 0 To ListBox1.Items.Count - 1
            ListBox1.SetSelected(i1, True)
        Next

        For i1 = 0 To ListBox1.SelectedItems.Count - 1
            ' Example: "D:\Docs|DATA" joined with "E:\Bk|BACKUP" splits into D:\Docs, DATA, E:\Bk
            ' and BACKUP, which are From, FromVol, To and ToVol.
            Dim s As String = ListBox1.SelectedItems(i1) & "|" & backup.Text
            Wq1 = s.Split("|"c)
            item1 = Wq1(0)
            item2 = Wq1(1)
            item3 = Wq1(2)
            item4 = Wq1(3)


            ' Each existing row is compared on its first four grid cells, so a pair counts as a
            ' duplicate only when both paths and both volumes match.
            For i2 = 0 To DGV0T.Rows.Count - 1
                gitem0 = DataGrid0.Item(i2, 0)
                gitem1 = DataGrid0.Item(i2, 1)
                gitem2 = DataGrid0.Item(i2, 2)
                gitem3 = DataGrid0.Item(i2, 3)

                swhit = False
                If item2 = gitem1 And item1 = gitem0 And item4 = gitem3 And item3 = gitem2 Then
                    MsgBox("重複指定は不可 " & gitem0 & " " & gitem1 & ":" & gitem2 & " " & gitem3)
                    swhit = True
                    Exit For
                End If
            Next

            If swhit = False Then
                DGV0T.Rows.Add(item1, item2, item3, item4, "", "", "", "")
                ''                                   0    1     2      3   4    5  6   7
                SwModify = True
            End If
        Next

        ' Clearing the queue after the loop means a second click cannot add the same sources
        ' again.
        ListBox1.Items.Clear()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()

    End Sub


    Private Sub DataGrid0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid0.MouseUp
        Dim ht As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(e.X, e.Y)

        Dim NowColumn As Long = ht.Column
        Dim NowRow As Long = ht.Row

        ' HitTest gives -1 for clicks outside any row, and a row index past the table end can
        ' occur on the new-row line, so both cases are ignored.
        If NowRow >= DGV0T.Rows.Count Then Exit Sub
        If NowRow < 0 Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim row0 As System.Data.DataRow
            row0 = DGV0T.Rows(NowRow)
            row0.Delete()
            SwModify = True

        End If

    End Sub

    Private Sub バックアップ対象設定_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The destination text is rebuilt only when PathnmTO already holds a path.
        If PathnmTO = "" Then Exit Sub

        Dim w As String = ""
        Wq = Split(PathnmTO, ":")
        If Wq.Length > 0 Then
            Dim DI As New System.IO.DriveInfo(Wq(0))
            w = DI.VolumeLabel
            If w = "ボリューム" Then w = ""
        End If

        w = "|" + w
        backup.Text = PathnmTO + w


    End Sub

    Private Sub 戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻るToolStripMenuItem.Click

        Dim i2 As Long


        If SwModify = True Then


            If MessageBox.Show("バックアップ設定を変更しています。はい=変更結果保持　いいえ=元のまま", "バックアップ設定の維持確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ''動説
                Dim item0 As String
                Dim item1 As String
                Dim item2 As String
                Dim item3 As String
                Dim item5 As String
                Dim item6 As String
                Dim item7 As String


                ' The From list starts empty, so a pair whose row was deleted is not saved again.
                ReDim RegWqFF(DGV0T.Rows.Count)
                ' Spaces are removed from both folder paths before saving, and a row whose From
                ' path is then empty is not stored.
                For i = 0 To DGV0T.Rows.Count - 1

                    item0 = DGV0T.Rows(i).Item(0)
                    item0 = Replace(item0, " ", "")
                    item1 = DGV0T.Rows(i).Item(1)

                    item2 = DGV0T.Rows(i).Item(2)
                    item2 = Replace(item2, " ", "")
                    item3 = DGV0T.Rows(i).Item(3)
                    item5 = DGV0T.Rows(i).Item(5)
                    item6 = DGV0T.Rows(i).Item(6)
                    item7 = DGV0T.Rows(i).Item(7)

                    If item0 <> "" Then


                        ' Growing every array to an upper bound of i + 1 keeps slot i available
                        ' and preserves earlier entries. With three kept rows the bound ends at 3
                        ' and slots 0 to 2 are filled.
                        i2 = i + 1

                        ''以下は再定義 再定義すると既存データ保護 重複拡張

                        ReDim Preserve RegWqFF(i2)
                        ReDim Preserve RegWqFV(i2)
                        ReDim Preserve RegWqTF(i2)
                        ReDim Preserve RegWqTV(i2)
                        ReDim Preserve RegWqGF(i2)
                        ReDim Preserve RegWqGV(i2)
                        ReDim Preserve RegWqGO(i2)
                        ReDim Preserve RegWqSkip(i2)
                        ReDim Preserve RegWqGSkip(i2)

                        RegWqFF(i) = item0
                        RegWqFV(i) = item1
                        RegWqTF(i) = item2
                        RegWqTV(i) = item3

                        RegWqSkip(i) = ""
                        RegWqGSkip(i) = ""

                        ' The option cell holds the 世代管理 text set at load, so it is saved into
                        ' RegWqGO and read back there on the next load.
                        RegWqGO(i) = item5
                        RegWqGF(i) = item6
                        RegWqGV(i) = item7

                    End If

                Next
                Reg_Put()
            End If

        End If
        Me.Dispose()

        Sw_Settei_Ari = False
        ' The flag becomes true as soon as any From entry is non-empty, whether or not the grid
        ' was saved.
        For i = 0 To RegWqFF.GetUpperBound(0)
            If RegWqFF(i) <> "" Then
                Sw_Settei_Ari = True
            End If
        Next

        Swactive_Kaishi = False
        開始.WindowState = FormWindowState.Normal
        SwModify = False

    End Sub
    Private Sub 終るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終るToolStripMenuItem.Click
        System.Windows.Forms.Application.Exit()

    End Sub
End Class
