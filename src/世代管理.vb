''' <summary>
''' A Windows Forms screen for setting up generation backups: a grid lists the registered copy
''' pairs, the user picks a storage folder for generations and assigns it to rows or clears it, and
''' day, month and year generation counts and a start mode are kept. Most state lives in shared
''' variables outside this class (the Opt_ values, Gen_Fol/Gen_Vol with IGenFol, the RegWq arrays),
''' written through Reg_Put and read through Reg_Get. Choosing or clicking a destination sets
''' Opt_GenFol/Opt_GenVol, and a left click on a grid row then copies that pair into the row.
''' Starting checks the counts, saves, shows only the rows to process, minimizes this form and opens
''' the run form.
''' </summary>
Public Class 世代管理
    Dim ii As Integer
    Dim jj As Integer
    Dim kk As Integer
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        DataGrid0.RowHeaderWidth = 25
        ' Each column's MappingName must match a column name of GDGV0T for the column to show, and
        ' columns appear in the order they are added.
        GTblstyle0 = New DataGridTableStyle
        GTblstyle0.MappingName = GDGV0T.TableName
        DataGrid0.TableStyles.Add(GTblstyle0)

        ColStyle1 = New DataGridTextBoxColumn
        ColStyle1.MappingName = "From"
        ColStyle1.HeaderText = "Fromフォルダー"
        ColStyle1.Width = 210
        GTblstyle0.GridColumnStyles.Add(ColStyle1)

        Colstyle1V = New DataGridTextBoxColumn
        Colstyle1V.MappingName = "FromVol"
        Colstyle1V.HeaderText = "ボリューム"
        Colstyle1V.Width = 150
        GTblstyle0.GridColumnStyles.Add(Colstyle1V)

        ColStyle2 = New DataGridTextBoxColumn
        ColStyle2.MappingName = "To"
        ColStyle2.HeaderText = "Toフォルダー"
        ColStyle2.Width = 200
        GTblstyle0.GridColumnStyles.Add(ColStyle2)

        Colstyle2V = New DataGridTextBoxColumn
        Colstyle2V.MappingName = "ToVol"
        Colstyle2V.HeaderText = "ボリューム"
        Colstyle2V.Width = 150
        GTblstyle0.GridColumnStyles.Add(Colstyle2V)

        Colstyle3F = New DataGridTextBoxColumn
        Colstyle3F.MappingName = "GenFol"
        Colstyle3F.HeaderText = "世代フォルダー"
        Colstyle3F.Width = 200
        GTblstyle0.GridColumnStyles.Add(Colstyle3F)

        Colstyle3V = New DataGridTextBoxColumn
        Colstyle3V.MappingName = "GenVol"
        Colstyle3V.HeaderText = "ボリューム"
        Colstyle3V.Width = 150
        GTblstyle0.GridColumnStyles.Add(Colstyle3V)
    End Sub

    ''' <summary>
    ''' Takes a folder from the browser, derives its volume label, adds the folder and volume pair
    ''' to Gen_Fol/Gen_Vol unless that exact pair is already there, and rebuilds the list with the
    ''' highest index first.
    ''' </summary>
    Private Sub BackUp_dev_settei()
        Dim alength As Integer
        Dim i As Integer
        Dim TWQafound As Boolean
        Dim FV(1) As String

        If Opt_GenFol <> "" Then
            FolderBrowserDialog1.SelectedPath = Opt_GenFol
        End If
        FolderBrowserDialog1.Description = "世代保持先の装置とフォルダを指定"
        ' The dialog result is not checked, so whatever SelectedPath holds afterwards is taken as
        ' the choice.
        FolderBrowserDialog1.ShowDialog()
        Opt_GenFol = FolderBrowserDialog1.SelectedPath

        If Opt_GenFol = "" Then
            MsgBox("世代管理先の装置とフォルダを指定してください")
            Return
        End If

        Try
            ' "D:\Gen" splits to FV(0) = "D", which DriveInfo accepts as a drive letter; a path
            ' with no colon passes whole and DriveInfo throws, as does reading the label of a
            ' drive that is not ready.
            FV = Opt_GenFol.Split(":"c)
            Dim DriveG As New System.IO.DriveInfo(FV(0))
            Opt_GenVol = DriveG.VolumeLabel
            ' A blank label on another drive stays "", which DataGrid0_MouseUp treats as no
            ' destination chosen.
            If Opt_GenVol = "" And FV(0) = "C" Then
                Opt_GenVol = "SYSTEM"
            End If
        Catch ex As Exception
            MsgBox("2021 装置の電源が入っていません。電源をいれてしばらく間を置いて再度実行してください。" + Opt_GenFol)
            Application.Restart()
            Return
        End Try

        TWQafound = False
        alength = 0
        i = 0
        For i = 0 To IGenFol
            If (Gen_Fol(i) = Opt_GenFol And Gen_Vol(i) = Opt_GenVol) Then
                TWQafound = True
                alength = i
                Exit For
            End If
        Next
        If (Not TWQafound) Then
            ' ReDim Preserve keeps existing entries: with IGenFol = 2 both arrays grow to 0..3 and
            ' the new pair goes at index 3.
            IGenFol = IGenFol + 1
            ReDim Preserve Gen_Fol(IGenFol)
            ReDim Preserve Gen_Vol(IGenFol)
            Gen_Fol(IGenFol) = Opt_GenFol
            Gen_Vol(IGenFol) = Opt_GenVol
            alength = IGenFol
        End If
        ListBox1.Items.Clear()
        ' Entries 1 to IGenFol are listed from the top index down, and ListBox1_MouseUp maps a
        ' list position back by subtracting from Gen_Vol's upper bound, so positions and indices
        ' line up only while none of these entries is blank.
        For i = IGenFol To 1 Step -1
            If Gen_Fol(i) <> "" Then
                ListBox1.Items.Add("<Folder>" + Gen_Fol(i) + " <Volume>" + Gen_Vol(i))
            End If
        Next
        ' The top entry is highlighted even when an existing pair further down was chosen;
        ' Opt_GenFol/Opt_GenVol already hold the chosen pair either way.
        ListBox1.SelectedIndex = 0
        Me.Refresh()
    End Sub

    Private Sub 戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻るToolStripMenuItem.Click
        Me.Dispose()
        開始.Visible = True
    End Sub

    Private Sub 世代バックアップの開始ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 世代バックアップの開始ToolStripMenuItem.Click
        If Opt_GenFol = "" Then
            MsgBox("世代管理の保管先が未設定です")
            Return
        End If
        ' The form is disposed once Shori_Start has minimized it to start the run; when a check
        ' fails it stays open.
        Shori_Start()
        If WindowState = FormWindowState.Minimized Then Me.Dispose()
    End Sub

    Private Sub Shori_Start()
        Dim retryf As Boolean

        ' Saved settings are reloaded first, and the three counts are then replaced by the combo
        ' box choices.
        Reg_Get()
        Opt_DaySedai = KikanDay.SelectedItem
        Opt_MonthSedai = KikanMonth.SelectedItem
        Opt_YearSedai = KikanYear.SelectedItem
        ' And binds tighter than Or, so this rejects any day count of 0, and also a year count
        ' above 0 with a month count of 0. A rejected count is not kept: the saved ones are read
        ' back.
        If (Opt_YearSedai > 0) And (Opt_MonthSedai = 0) Or Opt_DaySedai = 0 Then
            ' For example year 2, month 0, day 3 is stopped here, while year 0, month 0, day 3
            ' passes.
            MsgBox("年の世代を保管するときは日と月の世代管理も必要です。１世代以上を指定してください。")
            Reg_Get()
            Return
        End If
        If (Opt_MonthSedai > 0) And (Opt_DaySedai = 0) Then
            MsgBox("月の世代を保管するときは日の世代管理も必要です。１世代以上を指定してください。")
            Reg_Get()
            Return
        End If
        ' Only counts that passed the checks are saved, before the grid is rebuilt for the run.
        Reg_Put()
        Sedai_Logical_Dev_Set()
        'バックアップの対象を表示の為のクリア
        GDGV0T.Clear()
        DataGrid0.Refresh()

        retryf = False

        ii = 0
        For i = 0 To RegWqFF.GetUpperBound(0)
            ' A row is processed only when it has a generation folder and is not marked "<skip>";
            ' retryf records whether at least one row qualifies.
            If RegWqGF(i) <> "" And RegWqGSkip(i) <> "<skip>" Then
                retryf = True
                GDGV0T.Rows.Add(RegWqFF(i), RegWqFV(i), RegWqTF(i), RegWqTV(i), RegWqGF(i), RegWqGV(i))
            End If
        Next
        DataGrid0.SetDataBinding(GDGV0D, "Gtbl0")
        Me.Refresh()

        ' With nothing to process the application restarts, and Return keeps the method from
        ' reaching the minimize step; message 2051 names the volumes of the first registered row.
        If retryf = False Then
            If Opt_GenFol = "" Then
                MsgBox("2061  世代管理のバックアップ先が設定されていません。")
                Application.Restart()
            Else
                MsgBox("2051  世代管理はバックアップ元ではなくバックアップ先からバックアップをとります。確認して電源を入れ、しばらく間を置いて再度実行してください。 先:" + RegWqTV(0) + " 世代:" + RegWqGV(0))
                Application.Restart()
            End If
            Return
        End If
        ' Minimizing is the signal the menu handler checks before disposing this form.
        WindowState = FormWindowState.Minimized
        世代管理処理実行.Show()
    End Sub

    Private Sub 終るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終るToolStripMenuItem.Click
        Windows.Forms.Application.Exit()
    End Sub

    Private Sub 世代管理_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim KikanDayList() As String
        Dim KikanMonthList() As String
        Dim KikanYearList() As String

        'データグリッドに表示データを集める

        Grid_Ichiran_hyoji()

        ' The lists offer 1 to 5 years, 1 to 6 months and 1 to 7 days, held as strings in the
        ' combo boxes.
        KikanYearList = {1, 2, 3, 4, 5}
        KikanYear.Items.AddRange(KikanYearList)
        KikanMonthList = {1, 2, 3, 4, 5, 6}
        KikanMonth.Items.AddRange(KikanMonthList)
        KikanDayList = {1, 2, 3, 4, 5, 6, 7}
        KikanDay.Items.AddRange(KikanDayList)

        'デイリー世代をコンボボックスに表示
        KikanDay.SelectedItem = Opt_DaySedai
        'マンスリー世代をコンボボックスに表示
        KikanMonth.SelectedItem = Opt_MonthSedai
        'イヤリー世代をコンボボックスに表示
        KikanYear.SelectedItem = Opt_YearSedai
        'OPESWに世代管理モードをセット
        Sw_ProType = 2
        'ラジオボタンに開始方法を表示
        Select Case Reg_Start
            ' The letters match those written by the three RadioButton click handlers; any other
            ' value leaves all buttons unchecked.
            Case "A"
                RadioButton1.Checked = True
            Case "M"
                RadioButton2.Checked = True
            Case "C"
                RadioButton3.Checked = True
        End Select
        '世代のバックアップ先をリストボックスに表示
        ListBox1.Items.Clear()
        ' IGenFol is tested right after Gen_ichiran; zero means no destination entries, and the
        ' selection is left blank.
        Gen_ichiran()
        '世代ファイルがない時はバックアップ先なし 
        If IGenFol = 0 Then
            Opt_GenVol = ""
            Opt_GenFol = ""
            Return
        End If

        '世代バックアップ先のフォルダとボリュームをリストボックスに表示する
        For i = IGenFol To 1 Step -1
            If Gen_Fol(i) <> "" Then
                ListBox1.Items.Add("<Folder>" + Gen_Fol(i) + " <Volume>" + Gen_Vol(i))
            End If
        Next
        '初期表示はリストボックスの先頭を選択
        Try
            ' This list is filled from IGenFol downward, so position 0 matches Gen_Vol(IGenFol). If
            ' the list is empty, the catch clears the selection.
            ListBox1.SelectedIndex = 0
            Opt_GenVol = Gen_Vol(IGenFol)
            Opt_GenFol = Gen_Fol(IGenFol)
        Catch ex As Exception
            Opt_GenVol = ""
            Opt_GenFol = ""
        End Try
    End Sub
    Private Sub Grid_Ichiran_hyoji()
        'データグリッドの全てのデータをクリアす
        GDGV0T.Clear()
        DataGrid0.Refresh()
        'データグリッドに表示データを集める
        For i = 0 To RegWqFF.GetUpperBound(0)
            ' Unlike Shori_Start, every row with a From folder is shown, whether or not a
            ' generation folder is assigned.
            If RegWqFF(i) <> "" Then
                If RegWqGO(i) = "" Then
                    DrvFreeSize = "対象外"
                End If
                GDGV0T.Rows.Add(RegWqFF(i), RegWqFV(i), RegWqTF(i), RegWqTV(i), RegWqGF(i), RegWqGV(i))
                DrvFreeSize = ""
            End If
        Next
        DataGrid0.SetDataBinding(GDGV0D, "Gtbl0")
    End Sub

    ''' <summary>
    ''' A left click gives the clicked row the current destination and marks it "世代管理"; any other
    ''' button clears the row's destination and mark, and the change is saved and redrawn.
    ''' </summary>
    Private Sub DataGrid0_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGrid0.MouseUp
        If Opt_GenVol = "" Then
            MsgBox("世代管理の保管先を「バックアップ先の追加」で指定してください。")
            Return
        End If
        Dim hti As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(e.X, e.Y)
        Dim c As Long = hti.Column
        Dim r As Long = hti.Row

        '未設定行の後ろのとき　表示抜け
        If r >= GDGV0T.Rows.Count Then
            Return
        End If
        '行以外の部分のとき　表示抜け
        If r < 0 Then
            Return
        End If
        '対象の行を求めてデータにセットし再表示
        ' The grid row number is used as the index into the RegWq arrays.
        Dim tmpGT As String
        tmpGT = RegWqGO(r)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            tmpGT = "世代管理"
            RegWqGF(r) = Opt_GenFol
            RegWqGV(r) = Opt_GenVol
        Else
            tmpGT = ""
            RegWqGF(r) = ""
            RegWqGV(r) = ""
        End If

        RegWqGO(r) = tmpGT
        ' The grid is rebuilt from the arrays after saving, so it shows exactly what was stored.
        Reg_Put()
        Grid_Ichiran_hyoji()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Each start-mode click is saved at once, with no separate confirm step.
        Reg_Start = "A"
        Reg_Put()
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Reg_Start = "M"
        Reg_Put()
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Reg_Start = "C"
        Reg_Put()
    End Sub

    Private Sub バックアップ先の設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バックアップ先の設定ToolStripMenuItem.Click
        BackUp_dev_settei()
    End Sub

    Private Sub ListBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseUp
        If ListBox1.SelectedIndex < 0 Then
            Return
        End If
        ' With an upper bound of 3, list position 0 selects index 3 and position 2 selects index
        ' 1, the reverse of the fill order.
        i = Gen_Vol.GetUpperBound(0) - ListBox1.SelectedIndex
        Opt_GenVol = Gen_Vol(i)
        Opt_GenFol = Gen_Fol(i)
    End Sub
End Class
