Imports System.IO
Public Class 世代管理処理実行
    Dim SW_SedaiJikko As Boolean
    Dim SW_Shift_Skip As Boolean
    Dim Check_Jikko_Folder() As String
    Dim Check_Jikko_Volume() As String
    Dim ICJf As Long
    ''' <summary>
    ''' Index into the RegWq arrays. It is reset for each generation folder in Start_Sedai_BackUp,
    ''' and is advanced by Day1_BackUp_Jikko.
    ''' </summary>
    Dim IIgg As Long
    Dim wfn As String            '作業用ファイル名
    Dim wtn As String            '作業用ファイル名
    Dim Wxx As String
    Dim LnFF As String
    Dim LnFT As String
    Dim LnMg As String
    Dim CurFolder As String      '表示中のフォルダ
    Dim FfW As String
    Dim Tfw As String
    Dim www As String
    Dim DoFromFol As String
    Dim FromFol As String
    Dim ToFol As String
    Dim DelFol As String
    Dim GenFlnm() As String = {"Day", "Month", "Year"}
    ''' <summary>
    ''' Number of generations kept per level, in the same order as GenFlnm; filled from the options
    ''' in Start_Sedai_BackUp, and the folder numbered one past a count is the overflow slot that is
    ''' promoted or deleted.
    ''' </summary>
    Dim Gen() As Integer = {0, 0, 0}  'Must init each time on loading
    Public Sub New()


        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        '論理デバイスのセット
        Logical_Dev_Set()
        ' The work is deferred to Timer1_Tick so the form can show before the long-running backup
        ' starts; the wait cursor stays until that tick finishes.
        Timer1.Enabled = True
        Me.Cursor = Cursors.WaitCursor

    End Sub


    ''' <summary>
    ''' Runs one generation pass for each configured generation folder whose drive is ready, then
    ''' reports whether any backup entry was actually copied.
    ''' </summary>
    Private Sub Start_Sedai_BackUp()
        Linecnt = 0
        BackUpFile = 0
        Label7.Text = Now()
        Label5.Text = "現在時刻"
        Label8.Text = Now()
        Sedai_Logical_Dev_Set()
        Refresh()

        '保管世代の設定情報の読み込み
        IIgg = 0
        ' Val turns a missing or non-numeric setting into 0, which means that level keeps no
        ' generations.
        Gen(0) = Val(Opt_DaySedai)
        Gen(1) = Val(Opt_MonthSedai)
        Gen(2) = Val(Opt_YearSedai)
        If Gen(0) = 0 And Gen(1) = 0 And Gen(2) = 0 Then
            MsgBox("すべての世代管理が不要になっています。日月年のいずれかに世代の指定が必要です。")
            Exit Sub
        End If

        ICJf = 0
        Dim wDrv() As String
        Dim ix As Long
        '
        '始めに世代管理が対象がいるのか、いないのかを調べる
        '
        Dim WSed As Boolean = False
        ' At least one backup entry must carry a generation marker; otherwise the application
        ' restarts instead of continuing.
        i = 0
        Do While i <= RegWqGO.GetUpperBound(0)
            If RegWqGO(i) <> "" Then
                WSed = True
            End If
            i = i + 1
        Loop
        If WSed = False Then
            MsgBox("すべてのバックアップ対象が世代管理不要になっています。バックアップの世代管理で対象フォルダを指定してください。")
            Application.Restart()
            Exit Sub
        End If
        ListBox1.Items.Insert(0, "       <処理開始>")
        'すべてのバックアップ対象終了説始に最終世代を整理しておく。
        Gen_ichiran()

        For ix = 1 To IGenFol

            ' Only the text before the first colon names the drive, so "D:\Gen" gives "D"; with no
            ' colon the whole path is passed to DriveInfo.
            wDrv = Gen_Fol(ix).Split(":"c)
            Dim DrvInfo As DriveInfo
            Dim WqSedai As String
            Dim WqEnd As String
            DrvInfo = New DriveInfo(wDrv(0))

            If DrvInfo.IsReady And Gen_Option(ix) = "世代管理" Then
                Opt_GenVol = Gen_Vol(ix)
                Opt_GenFol = Gen_Fol(ix)
                DoToFol = Gen_Fol(ix)
                WqSedai = " ," & Opt_GenFol & "," & Opt_GenVol & "," & Reg_Start & ",,,,,,,,,,"
                SaveSetting(Reg_appl, Reg_key, "Sedai", WqSedai)

                ' The "NormalEnd" setting holds "ProcessStart" while a folder is being processed
                ' and "NormalEnd" afterward, so a run cut off mid-folder leaves "ProcessStart"
                ' behind.
                WqEnd = "ProcessStart"
                SaveSetting(Reg_appl, Reg_key, "NormalEnd", WqEnd)

                ' Day1_BackUp_Jikko scans the entry arrays from this index, so it must restart at
                ' 0 for each generation folder.
                IIgg = 0
                Generation_Backup_Jikko()
                WqEnd = "NormalEnd"
                SaveSetting(Reg_appl, Reg_key, "NormalEnd", WqEnd)
            Else

                ListBox1.Items.Insert(0, "電源オフ　処理スキップ ==> " & Gen_Fol(ix) & "   " & Gen_Vol(ix))

            End If


        Next
        ListBox1.Items.Insert(0, "       <処理完了>")

        '世代管理処理が行われた時の処理
        '
        Label8.Text = Now()
        Refresh()
        ' SW_SedaiJikko is set only inside Day1_BackUp_Jikko, when an entry with a non-empty
        ' source root is copied.
        If SW_SedaiJikko = False Then
            MsgBox("今回は世代管理の対象がありませんでした")
            Application.Restart()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Shifts the day generations, copies today's data into Day-1, then cascades the overflow day
    ''' folder into the month level and the overflow month folder into the year level, deleting the
    ''' oldest year folder last.
    ''' </summary>
    Private Sub Generation_Backup_Jikko()
        Dim Tfw As String = ""

        '世代管理の世代数を読む
        ii = 0
        Tfw = DoToFol
        Label11.Text = DoToFol & "　　" & Opt_GenVol
        '月初処理の実行
        '-----------------------
        Label10.Text = "保管世代のシフト処理中"
        SW_Shift_Skip = False


        ' With ii = 0 this shifts Day-1..Day-n up by one; it sets SW_Shift_Skip instead when Day-1
        ' was created today, which stops a second run on the same day.
        Gen_Shift_Shori()  '日レベル

        '世代管理で当日のバックアップ処理がされている場合
        If SW_Shift_Skip = True Then

            '今日の日付
            Dim wDay As String
            ' No zero padding is applied, so month 3 and day 5 appear as "/3/5".
            wDay = Now.Year & "/" & Now.Month & "/" & Now.Day
            ListBox1.Items.Insert(0, wDay & "  " & DoToFol & "　当日の世代管理バックアップは完了しています。")
            Exit Sub

        End If

        '今回の世代のバックアップ
        Sw_ProType = 2

        jj = 1
        ReDim Preserve DoFrom(jj)
        DoFrom(jj) = DoFromFol
        wtn = Tfw & "\" & GenFlnm(ii) & "-1"
        DoToFol = wtn

        Label10.Text = "　最新世代のバックアップ処理中"
        Label11.Text = DoToFol & "　　" & Opt_GenVol


        ListBox1.Items.Insert(0, "最新世代バックアップ ==> " & DoToFol)
        ' Day1_BackUp_Jikko resets DoToFol per entry to the root's Day-1 folder plus the entry's
        ' volume name, so the value set above is only used for the display.
        Day1_BackUp_Jikko()
        Label10.Text = "処理終り"

        'ここから世代別での処理
        '
        '最後の世代を削除。
        '
        DelFol = Tfw & "\" & GenFlnm(0) & "-" & (Gen(0) + 1)

        ' The overflow day folder exists only after the shift pushed Day-n out, e.g. Day-8 when
        ' seven day generations are kept; without it there is nothing to promote.
        If Not Directory.Exists(DelFol) Then
            End_Line_Hyoji()
            Exit Sub
        End If
        'ファイル作成日を取得
        Dim WDa As Date
        Dim WDs As Date
        WDa = Directory.GetCreationTime(DelFol)

        'ここから月処理
        '
        ii = 1
        Wxx = Tfw & "\" & GenFlnm(ii) & "-1"
        Dim SwSedai As Boolean = True

        '移動先フォルダが存在する場合
        If Directory.Exists(Wxx) Then
            ' If Month-1 was created in the same year and month as the overflow day folder, this
            ' month is already stored and the day folder is just deleted.
            WDs = Directory.GetCreationTime(Wxx)
            '月処理の保管済
            If WDs.Year = WDa.Year And WDs.Month = WDa.Month Then
                SwSedai = False
            End If

        End If

        '世代管理のファイルが存在する場合
        If SwSedai = True Then
            ' Months are shifted first so that Month-1 is free before the overflow day folder is
            ' renamed into it.
            Gen_Shift_Shori()
            wfn = Tfw & "\" & GenFlnm(0) & "-" & (Gen(0) + 1)
            wtn = Tfw & "\" & GenFlnm(1) & "-1"
            Directory.Move(wfn, wtn)
            ListBox1.Items.Insert(0, "日レベル経過削除 ==> " & wfn)
            ListBox1.Items.Insert(0, "月レベル保管     ==> " & wtn)
            DelFol = ""
        Else
            If Directory.Exists(DelFol) Then
                Try
                    Directory.Delete(DelFol, True)
                Catch ex As Exception
                    MsgBox("削除不能　処理スキップ  " & DelFol)
                End Try

            End If
            ListBox1.Items.Insert(0, "日レベル経過削除 ==> " & DelFol)
        End If
        'ここから年の処理 
        DelFol = Tfw & "\" & GenFlnm(1) & "-" & (Gen(1) + 1)
        ' The same promote-or-delete rule is repeated one level up: the overflow month folder
        ' becomes Year-1 unless Year-1 already dates from the same year.
        If Not Directory.Exists(DelFol) Then
            End_Line_Hyoji()
            Exit Sub
        End If
        'ファイル作成日を取得
        WDa = Directory.GetCreationTime(DelFol)

        'ここから年 
        '
        ii = 2
        Wxx = Tfw & "\" & GenFlnm(ii) & "-1"
        SwSedai = True

        '移動先フォルダが存在する場合
        If Directory.Exists(Wxx) Then
            WDs = Directory.GetCreationTime(Wxx)
            '同じ年で移動済みの場合 処理抑止 
            If WDs.Year = WDa.Year Then
                SwSedai = False
            End If

        End If

        '世代管理のファイルが存在する場合
        If SwSedai = True Then
            Gen_Shift_Shori()
            wfn = Tfw & "\" & GenFlnm(1) & "-" & (Gen(1) + 1)
            wtn = Tfw & "\" & GenFlnm(2) & "-1"
            Directory.Move(wfn, wtn)
            ListBox1.Items.Insert(0, "月レベル経過削除 ==> " & wfn)
            ListBox1.Items.Insert(0, "年レベル保管 ==> " & wtn)
            DelFol = ""
        Else
            If Directory.Exists(DelFol) Then
                Try
                    Directory.Delete(DelFol, True)
                Catch ex As Exception
                    MsgBox("削除不能　処理スキップ  " & DelFol)
                End Try
            End If
            ListBox1.Items.Insert(0, "月レベル経過削除  ==> " & DelFol)

        End If
        '最後の（３番目）世代の削除
        DelFol = Tfw & "\" & GenFlnm(2) & "-" & (Gen(2) + 1)

        '世代管理のファイルが存在する場合
        If Directory.Exists(DelFol) Then
            ' Year is the top level, so its overflow folder is only deleted, never promoted; a
            ' failed delete is reported and the pass carries on.
            Try
                Directory.Delete(DelFol, True)
            Catch ex As Exception
                MsgBox("削除不能　処理スキップ  " & DelFol)
            End Try
            ListBox1.Items.Insert(0, "年レベル経過削除 ==> " & DelFol)
        End If

        End_Line_Hyoji()

    End Sub
    ''' <summary>
    ''' Shows the completion time and the BackUpFile count accumulated by the copy routine.
    ''' </summary>
    Private Sub End_Line_Hyoji()

        Label5.Text = "完了時刻"
        Label9.Text = BackUpFile
        Label8.Text = Now()
        Refresh()


    End Sub

    Private Sub 終るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終るToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub 世代管理処理実行_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Timer1.Enabled = True

        Sw_ProType = 2

    End Sub

    ''' <summary>
    ''' The timer is disabled first so the pass runs only once per form instance.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Label10.Text = "処理中"
        Me.Start_Sedai_BackUp()
        Label10.Text = "処理終了"
        Label11.Text = ""
        Me.Cursor = Cursors.Default
        Me.Refresh()


    End Sub
    ''' <summary>
    ''' Renumbers the folders of level ii upward by one under Opt_GenFol, after removing the old
    ''' overflow folder; exits early with SW_Shift_Skip set when the level's -1 folder already dates
    ''' from today.
    ''' </summary>
    Private Sub Gen_Shift_Shori()
        '世代管理で当日のバックアップ済の場合に経過の当日世代のバックアップを「-1」へ移動する

        'バックアップ処理が世代別の場合
        '世代のシフト　例：日-1 ==> 日-2 ==> 日-(n)  nは設定値
        'Gen()()に各トヨフォルダごとの最大世代数が入っている。
        '
        '一つづつ世代のシフト
        'バック中のバックアップ先が当日の世代のバックアップが存在する場合には処理を抑止する。
        '

        '移動元　Optgen((ii, ii)へ名前を変更
        wtn = DoToFol & "\" & GenFlnm(ii) & "-1"


        Dim wDt As Date
        Dim wD As Date

        ' This same-day check builds its path from DoToFol as it stands on entry, while the shift
        ' below always uses Opt_GenFol.
        If Directory.Exists(wtn) Then
            '前回処理日  
            wDt = Directory.GetCreationTime(wtn)
            '今日の日付
            wD = Now
            If wDt.Date = wD.Date Then
                SW_Shift_Skip = True
                Exit Sub
            End If
        End If
        DoToFol = Opt_GenFol
        '最後の（今日）世代の削除
        wtn = DoToFol & "\" & GenFlnm(ii) & "-" & (Gen(ii) + 1)
        DelFol = ""
        Dim SwErr3 As Boolean
        SwErr3 = False
        ' A failed delete of the overflow folder is reported with code 3001 but does not stop the
        ' shift.
        Try
            '世代管理のファイルが存在する場合
            If Directory.Exists(wtn) Then
                DelFol = wtn
                Directory.Delete(DelFol, True)
            End If
        Catch ex As Exception
            SwErr3 = True

        End Try
        If SwErr3 = True Then
            MsgBox("3001 装置エラーにより経過分の削除に失敗しました。後で削除してください。" & DelFol)
        End If

        '前世代から移動先へ
        For i = Gen(ii) To 1 Step -1

            '世代数縮減　JをIに代入し、それに１を加算。
            j = (i + 1)

            ' Counting down matters: with three generations, 3 moves to 4, then 2 to 3, then 1 to
            ' 2, so each target is free before a folder lands on it.
            wtn = DoToFol & "\" & GenFlnm(ii) & "-" & j

            wfn = DoToFol & "\" & GenFlnm(ii) & "-" & i

            '既に次世代が存在する場合、削除
            If Directory.Exists(wtn) Then
                ' A target can still be occupied when the overflow delete above failed, so it is
                ' removed before the move.
                Directory.Delete(wtn, True)
            End If
            '次世代が存在しない場合 IDを変更
            If Directory.Exists(wfn) Then
                Directory.Move(wfn, wtn)
                'ディレクトリ作成年月日の複写
                wDt = Directory.GetCreationTime(wtn)
                ' The creation time is read back and rewritten on the moved folder, keeping the
                ' date that the same-day and same-month checks compare.
                Directory.SetCreationTime(wtn, wDt)
                ListBox1.Items.Insert(0, "世代管理シフト ==> " & wtn)

            End If

        Next

    End Sub


    Private Sub 戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻るToolStripMenuItem.Click

        Me.Dispose()
        Application.Restart()

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Copies every entry from IIgg to the end of the entry arrays that belongs to the current
    ''' generation root and volume, each into Day-1\&lt;volume&gt; of that root.
    ''' </summary>
    Private Sub Day1_BackUp_Jikko()

        Do
            If IIgg > RegWqFF.GetUpperBound(0) Then
                Exit Do
            End If
            Dim SwNoShori As Boolean = False
            ' Only entries marked for generation management, not marked "<skip>" and kept in this
            ' generation folder are copied.
            If RegWqGO(IIgg) = "世代管理" And RegWqGSkip(IIgg) <> "<skip>" And RegWqGF(IIgg) = Opt_GenFol And RegWqGV(IIgg) = Opt_GenVol Then
                SwNoShori = True
                Label8.Text = Now()
                ' An entry with an empty source root is matched but not copied.
                If RegWqTF(IIgg) <> "" Then
                    SW_SedaiJikko = True
                    Dim wary() As String
                    wary = RegWqFF(IIgg).Split(":")
                    ' The part after the colon is used, as Back_Up_Jikko wrote it, so "C:\data\docs"
                    ' contributes "\data\docs".
                    DoFromFol = RegWqTF(IIgg) & "\" & DoToFolSuffix & "\" & RegWqFV(IIgg) & wary(1)
                    DoToFol = Opt_GenFol & "\Day-1\" & RegWqFV(IIgg)

                    jj = 1
                    ' DoFrom is redimensioned to two slots and only slot 1 is filled, so
                    ' Back_Up_Jikko receives exactly this one source.
                    ReDim DoFrom(jj)
                    DoFrom(jj) = DoFromFol
                    Call Back_Up_Jikko()    'Backup Jikko 1

                    ' These counters are cleared after each copied entry, before the next entry is
                    ' checked.
                    CurDirBkup = 0
                    DelFileCnt = 0

                End If
                Label8.Text = Now()

                Refresh()

            End If

            IIgg = IIgg + 1


        Loop

    End Sub

End Class
