''' <summary>
''' Renames a volume name throughout the backup settings and on disk. On load, one combo box is
''' filled with the distinct non-empty volume names from RegWqFV, RegWqTV and RegWqGV, and the other
''' with CurVol after Mount_Dev_Ichiran is called. Running the change first collects the destination
''' and generation folders of every entry whose source volume matches TextBox1. Those folders go
''' into the deduplicated 1-based lists CFrom and GenCfrom, and the matching volume is then replaced
''' in all three arrays. Matching per-volume subfolders are renamed next, with form-level fields
''' serving as implicit parameters to the helpers, and Reg_Put finally stores the arrays.
''' </summary>
Public Class ボリューム名変更
    ''' <summary>
    ''' Holds destination folders collected by Taisho_HokanNow; only indexes 1 through Ic are valid
    ''' and index 0 is never used.
    ''' </summary>
    Dim CFrom() As String
    Dim GenCfrom() As String
    ''' <summary>
    ''' Counts of valid entries in CFrom and GenCfrom; they are reset each run while the arrays keep
    ''' old contents, which are overwritten as the counts grow again.
    ''' </summary>
    Dim Ic, Icgen As Long
    ''' <summary>
    ''' A form field rather than a local because Sedai_Chang reads it to pick the GenCfrom entry.
    ''' </summary>
    Dim iijj As Long
    Dim wq0() As String
    Dim BefVol, AftVol, HokanFol, BefFol, AftFol As String
    Dim Msg, Wlvl As String
    Dim Sweq As Boolean
    Private Sub ボリューム名変更_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' コンボボックスに既存のボリュームをいれる
        Dim wq1(0) As String
        ' The empty first slot gives the scans a defined upper bound; empty names, including this
        ' one, are skipped when filling ComboBox1.
        wq1(0) = ""
        ' Linear duplicate search, e.g. FV {"A","B"}, TV {"B"}, GV {"C"} yields wq1
        ' {"","A","B","C"}, so ComboBox1 lists A, B, C in first-seen order.
        For i = 0 To RegWqFV.GetUpperBound(0)
            Sweq = False
            For j = 0 To wq1.GetUpperBound(0)
                If wq1(j) = RegWqFV(i) Then
                    Sweq = True
                    Exit For
                End If
            Next
            If Sweq = False Then
                j = wq1.GetUpperBound(0) + 1
                ReDim Preserve wq1(j)
                wq1(j) = RegWqFV(i)
            End If
        Next
        For i = 0 To RegWqTV.GetUpperBound(0)
            Sweq = False
            For j = 0 To wq1.GetUpperBound(0)
                If wq1(j) = RegWqTV(i) Then
                    Sweq = True
                    Exit For
                End If
            Next
            If Sweq = False Then
                j = wq1.GetUpperBound(0) + 1
                ReDim Preserve wq1(j)
                wq1(j) = RegWqTV(i)
            End If
        Next
        For i = 0 To RegWqGV.GetUpperBound(0)
            Sweq = False
            For j = 0 To wq1.GetUpperBound(0)
                If wq1(j) = RegWqGV(i) Then
                    Sweq = True
                    Exit For
                End If
            Next
            If Sweq = False Then
                j = wq1.GetUpperBound(0) + 1
                ReDim Preserve wq1(j)
                wq1(j) = RegWqGV(i)
            End If
        Next
        For j = 0 To wq1.GetUpperBound(0)
            If wq1(j) <> "" Then
                ComboBox1.Items.Add(wq1(j))
            End If
        Next
        Mount_Dev_Ichiran()
        For i = 0 To CurVol.GetUpperBound(0)
            ComboBox2.Items.Add(CurVol(i))
        Next
    End Sub
    Private Sub 変更処理の実行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 変更処理の実行ToolStripMenuItem.Click
        ' ボリューム名変更　変更処理の実行
        Dim lvl As Long
        BefVol = TextBox1.Text ' 変更されるボリューム名
        AftVol = TextBox2.Text  ' 変更後のボリューム名
        ' If the user continues with equal names, no folder is moved because the Exists check
        ' fails when both paths are the same, but Reg_Put still runs.
        If BefVol = AftVol Then
            If MessageBox.Show("変更前と後のボリューム名が同じです　処理を続けますか　?", "実行確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        endmsg.Text = "処理開始"
        ' バックアップ元のボリューム名の変換
        Ic = 0
        Icgen = 0
        ' The bound comes from RegWqFF while RegWqFV, RegWqTF and RegWqGF are indexed too, so
        ' these are treated as parallel arrays of equal length.
        For i = 0 To RegWqFF.GetUpperBound(0)
            If BefVol = RegWqFV(i) Then
                Msg = "バックアップ元変換指定 "
                ListBox1.Items.Add(Msg & RegWqFF(i) & "   " & RegWqFV(i) & "==>" & AftVol)
                HokanFol = RegWqTF(i)  ' バックアップ先対象
                ' HokanFol is a form-level field that Taisho_HokanNow and Taisho_HokanGen read, so
                ' it must be set just before each call.
                Taisho_HokanNow()
                HokanFol = RegWqGF(i)  ' 世代保管先対象
                Taisho_HokanGen()
                RegWqFV(i) = AftVol  ' 同時にレジストリ内容の変換
            End If
        Next
        ' バックアップ先のボリューム名の変換
        For i = 0 To RegWqTF.GetUpperBound(0)
            If BefVol = RegWqTV(i) Then
                Msg = "バックアップ先変換指定 "
                ListBox1.Items.Add(Msg & RegWqTF(i) & "   " & RegWqTV(i) & "==>" & AftVol)
                RegWqTV(i) = AftVol  ' 同時にレジストリ内容の変換
            End If
        Next
        ' 世代保管先のボリューム名の変換
        For i = 0 To RegWqGF.GetUpperBound(0)
            If BefVol = RegWqGV(i) Then
                Msg = "世代管理先変換指定 "
                ListBox1.Items.Add(Msg & RegWqGF(i) & "   " & RegWqGV(i) & "==>" & AftVol)
                RegWqGV(i) = AftVol  ' 同時にレジストリ内容の変換
            End If
        Next
        ' バックアップの対象の変換
        For iijj = 1 To Ic
            BefFol = CFrom(iijj) & "\" & DoToFolSuffix & "\" & BefVol
            AftFol = CFrom(iijj) & "\" & DoToFolSuffix & "\" & AftVol
            If System.IO.Directory.Exists(BefFol) And Not System.IO.Directory.Exists(AftFol) Then
                ' フォルダ名の変換
                System.IO.Directory.Move(BefFol, AftFol)
                Msg = "バックアップ先変換処理 "
                ListBox1.Items.Add(Msg & BefFol & "==>" & AftFol)
            End If
        Next
        ' 世代管理の対象の変換とフォルダ名の変換
        For iijj = 1 To Icgen
            ' Opt_DaySedai goes through CLng; "3" visits Day-1, Day-2 and Day-3 under each
            ' generation folder, and 0 skips the loop.
            For lvl = 1 To CLng(Opt_DaySedai)
                Wlvl = "Day-" & lvl
                Sedai_Chang()
            Next
        Next
        For iijj = 1 To Icgen
            For lvl = 1 To CLng(Opt_MonthSedai)
                Wlvl = "Month-" & lvl
                Sedai_Chang()
            Next
        Next
        For iijj = 1 To Icgen
            For lvl = 1 To CLng(Opt_YearSedai)
                Wlvl = "Year-" & lvl
                Sedai_Chang()
            Next
        Next
        ' Runs after all moves, so the stored arrays change even when no folder existed to rename.
        Reg_Put()
        endmsg.Text = "処理終了"
    End Sub
    ''' <summary>
    ''' This reads the fields BefVol, AftVol, iijj and Wlvl, so the caller sets them first.
    ''' </summary>
    Private Sub Sedai_Chang()
        BefFol = GenCfrom(iijj) & "\" & Wlvl & "\" & BefVol
        AftFol = GenCfrom(iijj) & "\" & Wlvl & "\" & AftVol
        If System.IO.Directory.Exists(BefFol) And Not System.IO.Directory.Exists(AftFol) Then
            ' フォルダ名の変換
            System.IO.Directory.Move(BefFol, AftFol)
            Msg = "世代保管先変換処理 "
            ListBox1.Items.Add(Msg & BefFol & "==>" & AftFol)
        End If
    End Sub
    Private Sub Taisho_HokanNow()
        ' 変換対象の蓄積
        For jj = 1 To Ic
            ' A folder already listed is ignored, so several entries sharing one destination lead
            ' to a single rename.
            If CFrom(jj) = HokanFol Then Exit Sub
        Next
        Ic = Ic + 1
        ReDim Preserve CFrom(Ic)
        CFrom(Ic) = HokanFol
    End Sub
    Private Sub Taisho_HokanGen()
        ' 変換対象の蓄積
        For jj = 1 To Icgen
            If GenCfrom(jj) = HokanFol Then Exit Sub
        Next
        Icgen = Icgen + 1
        ReDim Preserve GenCfrom(Icgen)
        GenCfrom(Icgen) = HokanFol
    End Sub
    ''' <summary>
    ''' Same closing behaviour as clicking endmsg.
    ''' </summary>
    Private Sub 戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻るToolStripMenuItem.Click
        Swactive_Kaishi = False
        開始.Visible = True
        開始.Enabled = True
        ' The start form is re-shown and enabled before this form is disposed.
        Me.Dispose()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox1.Text = ComboBox1.Text
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        TextBox2.Text = ComboBox2.Text
    End Sub

    Private Sub endmsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles endmsg.Click
        Swactive_Kaishi = False
        開始.Visible = True
        開始.Enabled = True
        Me.Dispose()
    End Sub
End Class
