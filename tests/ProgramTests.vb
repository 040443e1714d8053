' Each test goes through the program's own code under Mono: the settings, the start window list and
' its skip toggle, the backup settings screen, the drive check and the delete step of the backup
' run, the generation lists, the options screen and the volume rename. A message box a test reaches
' is answered by Answer, none reaches a folder dialog, and each keeps its settings under its own
' application name.
Public Class ProgramTests
    Private ReadOnly Work As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "WindowsApplication1.Tests")

    Public Sub New()
        Reg_appl = "WindowsApplication1.Tests"
        If GetSetting(Reg_appl, Reg_key, "Version", "") <> "" Then DeleteSetting(Reg_appl)
        If System.IO.Directory.Exists(Work) Then System.IO.Directory.Delete(Work, True)
        System.IO.Directory.CreateDirectory(Work)
        ' Equal old and new generation counts keep Reg_Put from warning.
        Opt_DaySedai = "3" : Opt_MonthSedai = "1" : Opt_YearSedai = "1"
        Opt_OldDaySedai = "3" : Opt_OldMonthSedai = "1" : Opt_OldYearSedai = "1"
    End Sub

    Private Sub SetTargets(ff() As String, fv() As String, tf() As String, tv() As String, gf() As String, gv() As String, go() As String)
        RegWqFF = ff : RegWqFV = fv : RegWqTF = tf : RegWqTV = tv
        RegWqGF = gf : RegWqGV = gv : RegWqGO = go
        RegWqSkip = New String(ff.GetUpperBound(0)) {}
        RegWqGSkip = New String(ff.GetUpperBound(0)) {}
    End Sub

    ' Calls a control's protected On<Event> method, as the control does when the event happens.
    Private Sub Raise(target As Control, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ' Answers the next message box, which is the one modal form, as the user would.
    Private Sub Answer(result As DialogResult)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box.Modal Then timer.Dispose() : box.DialogResult = result : Return
                                   Next
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub RegGetGivesDefaultsThenWhatRegPutSaved()
        Reg_Get()
        Assert.Equal({"NoDEL", "3", "1", "1", "M"}, {Opt_Delete, Opt_DaySedai, Opt_MonthSedai, Opt_YearSedai, Reg_Start})

        Opt_Interval = "45" : Opt_Delete = "DEL" : Opt_PathnmTO = "E:\bk|USB1"
        Opt_GenFol = "G:\gen" : Opt_GenVol = "GEN" : Reg_Start = "C"
        SetTargets({"D:\docs", ""}, {"DATA", ""}, {"E:\bk", ""}, {"USB1", ""}, {"G:\gen", ""}, {"GEN", ""}, {"世代管理", ""})
        Reg_Put()
        Opt_Interval = "" : Opt_Delete = "" : Opt_DaySedai = "" : Opt_PathnmTO = "" : Reg_Start = ""
        Reg_Get()

        Assert.Equal({"45", "DEL", "3", "1", "1", "E:\bk|USB1"}, {Opt_Interval, Opt_Delete, Opt_DaySedai, Opt_MonthSedai, Opt_YearSedai, Opt_PathnmTO})
        Assert.Equal({"D:\docs", "DATA", "E:\bk", "USB1", "G:\gen", "GEN", "世代管理"}, {RegWqFF(0), RegWqFV(0), RegWqTF(0), RegWqTV(0), RegWqGF(0), RegWqGV(0), RegWqGO(0)})
        Assert.Equal({"G:\gen", "GEN", "C"}, {Opt_GenFol, Opt_GenVol, Reg_Start})
    End Sub

    ' Saves two targets and opens a start window as the program does, then activates it.
    Private Function OpenStartWindow() As 開始
        ' Paths without a drive letter make Drv_Free_Space return at once.
        SetTargets({"/src/a", "/src/b", ""}, {"DATA", "DATA", ""}, {Work, Work, ""}, {"USB1", "USB1", ""}, {"", "", ""}, {"", "", ""}, {"", "", ""})
        Reg_Put()
        ' The program makes one start window, with no grid table before it, so the grid table of
        ' the first one (the default instance the other tests use) is let go before a new one.
        Dim first As 開始 = Global.WindowsApplication1.My.MyProject.Forms.開始
        DGV0D = Nothing : GDGV0D = Nothing : Swactive_Kaishi = False
        Dim start As New 開始()
        start.Show()
        Raise(start, "OnActivated", EventArgs.Empty)
        Return start
    End Function

    <Fact>
    Public Sub StartWindowListsTheSavedTargets()
        Dim start As 開始 = OpenStartWindow()
        Assert.Equal(2, DGV0T.Rows.Count)
        Assert.Equal({"/src/a", "対象", "/src/b", "対象"}, {DGV0T.Rows(0).Item(0), DGV0T.Rows(0).Item(5), DGV0T.Rows(1).Item(0), DGV0T.Rows(1).Item(5)})
        start.Dispose()
    End Sub

    <Fact>
    Public Sub RightClickOnARowHeaderTogglesSkip()
        Dim start As 開始 = OpenStartWindow()
        Dim cell As Drawing.Rectangle = start.DataGrid0.GetCellBounds(1, 0)
        Dim click As New MouseEventArgs(MouseButtons.Right, 1, cell.Left - 5, cell.Top + cell.Height \ 2, 0)
        Raise(start.DataGrid0, "OnMouseUp", click)
        Assert.Equal({"<skip>", "今回対象外"}, {RegWqSkip(1), start.DataGrid0.Item(1, 5)})
        Raise(start.DataGrid0, "OnMouseUp", click)
        Assert.Equal({"", "対象"}, {RegWqSkip(1), start.DataGrid0.Item(1, 5)})
        start.Dispose()
    End Sub

    <Fact>
    Public Sub BackupSettingsConfirmAddsOneRowASource()
        Dim start As 開始 = Global.WindowsApplication1.My.MyProject.Forms.開始
        SetTargets({""}, {""}, {""}, {""}, {""}, {""}, {""})
        Dim screen As New バックアップ対象設定()
        screen.Show()
        screen.ListBox1.Items.Add("/src/a|DATA")
        screen.ListBox1.Items.Add("/src/b|DATA2")
        screen.backup.Text = "/bk|USB1"
        screen.Button3.PerformClick()
        Assert.Equal(2, DGV0T.Rows.Count)
        Assert.Equal({"/src/a", "DATA", "/bk", "USB1"}, {DGV0T.Rows(0).Item(0), DGV0T.Rows(0).Item(1), DGV0T.Rows(0).Item(2), DGV0T.Rows(0).Item(3)})
        Assert.Equal({"/src/b", "DATA2", "/bk", "USB1"}, {DGV0T.Rows(1).Item(0), DGV0T.Rows(1).Item(1), DGV0T.Rows(1).Item(2), DGV0T.Rows(1).Item(3)})
        Assert.Equal(0, screen.ListBox1.Items.Count)
        screen.Dispose()
    End Sub

    <Fact>
    Public Sub BackupSettingsBackSavesTheListAsItStands()
        Dim start As 開始 = Global.WindowsApplication1.My.MyProject.Forms.開始
        SetTargets({"", "/src/b", ""}, {"", "DATA", ""}, {"", "/bk", ""}, {"", "USB1", ""}, {"", "", ""}, {"", "", ""}, {"", "", ""})
        Sw_Settei_Ari = False
        Dim screen As New バックアップ対象設定()
        screen.Show()
        screen.戻るToolStripMenuItem.PerformClick()
        Assert.True(Sw_Settei_Ari)

        ' A right click deletes the only row; Yes then saves an empty list.
        screen = New バックアップ対象設定()
        screen.Show()
        Dim cell As Drawing.Rectangle = screen.DataGrid0.GetCellBounds(0, 0)
        Raise(screen.DataGrid0, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, cell.Left + 5, cell.Top + 5, 0))
        Answer(DialogResult.Yes)
        screen.戻るToolStripMenuItem.PerformClick()
        Assert.Equal("", GetSetting(Reg_appl, Reg_key, "FromFolder"))
        Assert.False(Sw_Settei_Ari)
    End Sub

    <Fact>
    Public Sub DeleteStepRemovesOnlyWhatTheSourceNoLongerHolds()
        ' "<source>:<path>" is read as drive and path, so the backup of this source is
        ' "<To>\Now\DATA" & "rc" and its folder "old" stands for one the source no longer has.
        Dim source As String = Work & "/s:rc"
        Dim backup As String = Work & "/bk\" & DoToFolSuffix & "\DATArc"
        SetTargets({source, ""}, {"DATA", ""}, {Work & "/bk", ""}, {"USB1", ""}, {"", ""}, {"", ""}, {"", ""})
        System.IO.Directory.CreateDirectory(source)
        System.IO.Directory.CreateDirectory(backup & "/old")
        Sw_ProType = 0 : ii = 0
        Opt_Delete = "NoDEL"
        Delete_Restore_Shori()
        Assert.True(System.IO.Directory.Exists(backup & "/old"))

        ' A missing source root is not taken as a source that dropped everything.
        Opt_Delete = "DEL"
        System.IO.Directory.Delete(source)
        Delete_Restore_Shori()
        Assert.True(System.IO.Directory.Exists(backup & "/old"))

        System.IO.Directory.CreateDirectory(source)
        Delete_Restore_Shori()
        Assert.False(System.IO.Directory.Exists(backup & "/old"))
        Assert.True(System.IO.Directory.Exists(backup))
    End Sub

    <Fact>
    Public Sub LogicalDevSetSkipsATargetWhoseVolumeIsNotMounted()
        SetTargets({"D:\docs", ""}, {"NOT-MOUNTED", ""}, {"E:\bk", ""}, {"NOT-MOUNTED-TOO", ""}, {"", ""}, {"", ""}, {"", ""})
        Logical_Dev_Set()
        Assert.Equal("<skip>", RegWqSkip(0))
        Assert.Equal("D:\docs", RegWqFF(0))
    End Sub

    <Fact>
    Public Sub GenIchiranCollectsEachPairOnceSkippingRowsWithoutAFolder()
        SetTargets({"a", "b", "c", "d", ""}, {"", "", "", "", ""}, {"", "", "", "", ""}, {"", "", "", "", ""},
                   {"", "G:\gen", "G:\gen", "H:\gen", ""}, {"", "GEN", "GEN", "GEN2", ""}, {"", "世代管理", "", "世代管理", ""})
        Gen_ichiran()
        Assert.Equal(2, IGenFol)
        Assert.Equal({"G:\gen", "GEN", "世代管理"}, {Gen_Fol(1), Gen_Vol(1), Gen_Option(1)})
        Assert.Equal("H:\gen", Gen_Fol(2))

        SetTargets({"a", ""}, {"", ""}, {"", ""}, {"", ""}, {"", ""}, {"", ""}, {"", ""})
        Gen_ichiran()
        Assert.Equal(0, IGenFol)
        Assert.Equal({0, 0, 0}, {Gen_Fol.GetUpperBound(0), Gen_Vol.GetUpperBound(0), Gen_Option.GetUpperBound(0)})
    End Sub

    <Fact>
    Public Sub GenerationScreenChoosesTheDestinationShownFirst()
        ' The start window makes the grid table that the generation screen binds.
        Dim start As 開始 = Global.WindowsApplication1.My.MyProject.Forms.開始
        SetTargets({"D:\a", "D:\b", ""}, {"DATA", "DATA", ""}, {"E:\bk", "E:\bk", ""}, {"USB1", "USB1", ""},
                   {"G:\gen", "H:\gen", ""}, {"GEN", "GEN2", ""}, {"世代管理", "世代管理", ""})
        Dim screen As New 世代管理()
        screen.Show()
        Assert.Equal("<Folder>" & Opt_GenFol & " <Volume>" & Opt_GenVol, screen.ListBox1.Items(0))
        ' A click on the first line picks the destination it shows.
        Raise(screen.ListBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("<Folder>" & Opt_GenFol & " <Volume>" & Opt_GenVol, screen.ListBox1.Items(0))

        ' A day count that fails the check shows its message and leaves the screen open, with the
        ' saved count (here the default) still in use.
        screen.KikanDay.SelectedIndex = -1
        Answer(DialogResult.OK)
        screen.世代バックアップの開始ToolStripMenuItem.PerformClick()
        Assert.False(screen.IsDisposed)
        Assert.Equal("3", Opt_DaySedai)
        screen.Dispose()
    End Sub

    <Fact>
    Public Sub OptionsScreenOpensInFrontAndBringsTheStartWindowBack()
        Dim start As 開始 = Global.WindowsApplication1.My.MyProject.Forms.開始
        start.WindowState = FormWindowState.Normal
        start.オプション設定ToolStripMenuItem1.PerformClick()
        Assert.Equal(FormWindowState.Minimized, start.WindowState)
        Global.WindowsApplication1.My.MyProject.Forms.オプション.戻るToolStripMenuItem.PerformClick()
        Assert.Equal(FormWindowState.Normal, start.WindowState)
    End Sub

    <Fact>
    Public Sub VolumeRenameChangesSettingsAndBackupFolder()
        Dim toFol As String = System.IO.Path.Combine(Work, "to")
        Dim genFol As String = System.IO.Path.Combine(Work, "gen")
        SetTargets({"D:\docs", ""}, {"OLD", ""}, {toFol, ""}, {"OLD", ""}, {genFol, ""}, {"OLD", ""}, {"世代管理", ""})
        System.IO.Directory.CreateDirectory(toFol & "\" & DoToFolSuffix & "\OLD")
        Dim screen As New ボリューム名変更()
        screen.TextBox1.Text = "OLD"
        screen.TextBox2.Text = "NEW"
        screen.変更処理の実行ToolStripMenuItem.PerformClick()

        Assert.Equal({"NEW,", "NEW,", "NEW,"}, {GetSetting(Reg_appl, Reg_key, "FromVolume"), GetSetting(Reg_appl, Reg_key, "ToVolume"), GetSetting(Reg_appl, Reg_key, "GenVolume")})
        Assert.False(System.IO.Directory.Exists(toFol & "\" & DoToFolSuffix & "\OLD"))
        Assert.True(System.IO.Directory.Exists(toFol & "\" & DoToFolSuffix & "\NEW"))
        screen.Dispose()
    End Sub
End Class
