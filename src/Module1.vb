''' <summary>
''' Holds the shared state and routines for a volume-label-based folder backup. Reg_Get loads
''' comma-joined setting strings into the parallel RegWq* arrays, and Reg_Put writes them back.
''' Logical_Dev_Set and Sedai_Logical_Dev_Set rewrite each row's drive letter by matching its volume
''' label against CurVol. They do this through Mount_Dev_Ichiran and Mount_Check, which pass values
''' in the private Ld_Fol, Ld_Vol and Ld_Skip. Back_Up_Jikko expands DoFrom(1..jj) into all
''' subfolders and copies new or newer files under DoToFol. Delete_Restore_Shori walks the backup
''' tree of row ii and calls Del_File_Check through the FfW and Tfw globals. Every progress line
''' goes through LnMg, LnFT and Line_Hyoji to one of two forms, chosen by Sw_ProType.
''' </summary>
Module Module1
    '切替えスレッド起動フラグ
    Public Swactive_Kaishi As Boolean
    '起動状態表示用Timer起動用リフレッシュカウント
    Public Refleshcnt As Long
    ''' <summary>
    ''' Line_Hyoji and the heartbeat code treat 1 as normal backup and 2 as the generation run.
    ''' Back_Up_Jikko takes its generation path for any value other than 1.
    ''' </summary>
    Public Sw_ProType As Integer    'Process Type  'D /Backup H (Sedai Kanri)

    'Backupファイル（複数）
    ' Backup対象のフオルダが検索される前はFrom、検索後にToになる
    Public DoFrom() As String
    ''' <summary>
    ''' DoTo(T) receives the destination folder computed for DoFrom(T).
    ''' </summary>
    Public DoTo() As String
    ''' <summary>
    ''' LnFF, LnFT and LnMg are filled just before each Line_Hyoji call; only LnMg and LnFT reach
    ''' the list box.
    ''' </summary>
    Public LnFF As String           'Line At From (Folder:File)
    Public LnFT As String           'Line At To   (Folder:File)
    Public LnMg As String           'Line Message
    Public CurFolder As String      'Current Folder
    ''' <summary>
    ''' FfW and Tfw carry one folder pair from Delete_Restore_Shori into Del_File_Check: FfW is the
    ''' source folder, Tfw the matching folder inside the backup.
    ''' </summary>
    Public FfW As String            'From Folder for work
    Public Tfw As String            'To Folder for work
    ''' <summary>
    ''' Holds the work-list folder that Delete_Restore_Shori is currently expanding.
    ''' </summary>
    Public www As String
    Public ExecuteFolder() As String
    Public Linecnt As Long
    Public Sw_Settei_Ari As Boolean = False '起動時に設定情報があればTrue

    ''' <summary>
    ''' Row index into the RegWq* arrays; Delete_Restore_Shori reads it to pick which configured row
    ''' to clean.
    ''' </summary>
    Public ii As Integer            '
    ''' <summary>
    ''' Count of valid DoFrom entries; Back_Up_Jikko raises it while it adds subfolders.
    ''' </summary>
    Public jj As Integer            'Execute Folder
    ''' <summary>
    ''' Read position in Delete_Restore_Shori's folder work list.
    ''' </summary>
    Public kk As Integer            '
    Public jjTo As Integer          'Working Now
    ' 同一装置に存在するファイルを領域ボイド化（使わない）
    ' ダミー　＝＞ To Folder に存在しているDo From をFcopyしたかのチェック）
    '          （行数　＝＞ DoFrom のGet_File件数）
    '           （Volume名="else" ＝＞ 対象Volumeが搭載されていない）
    'ダミー
    Public IiDel As Integer
    ''' <summary>
    ''' Destination root for Back_Up_Jikko; an empty value makes it restart the application. In
    ''' generation mode, the path parts after the folder named DoToFolSuffix are appended to it.
    ''' </summary>
    Public DoToFol As String
    '
    Public DoToFolSuffix As String = "Now"

    Public DoFromFl() As String
    Public DoToFl() As String

    ''' <summary>
    ''' Running count of copied files, shown in Label9 by Line_Hyoji; nothing in this module resets
    ''' it.
    ''' </summary>
    Public BackUpFile As Long = 0
    Public CurDirBkup As Long = 0

    Public DGV0D As DataSet             'レジストリ MaintananceGridView
    Public DGV0T As DataTable           'レジストリ MaintananceGridView
    Public DGV0C1, DGV0C1V, DGV0C2, DGV0C2V, DGV0C2F, DGV0C3O, DGV0C3F, DGV0C3V As DataColumn
    Public Tblstyle0 As DataGridTableStyle
    Public ColStyle1, Colstyle1V, ColStyle2, Colstyle2V, Colstyle2F, Colstyle3O, Colstyle3F, Colstyle3V As DataGridColumnStyle
    '
    Public GDGV0D As DataSet             'レジストリ MaintananceGridView
    Public GDGV0T As DataTable           'レジストリ MaintananceGridView
    Public GDGV0C1, GDGV0C1V, GDGV0C2, GDGV0C2V, GDGV0C2F, GDGV0C3f, GDGV0C3V As DataColumn
    Public GTblstyle0 As DataGridTableStyle
    Public GColStyle1, GColstyle1V, GColStyle2, GColstyle2V, GColstyle3F, GColstyle3v As DataGridColumnStyle
    '
    Public DrvTyp As String
    Public DrvForm As String
    Public DrvTotalSize As String
    Public DrvFreeSize As String
    '
    Public i As Long
    Public j As Long
    Public k As Long
    ''' <summary>
    ''' Wq is reused as the split buffer by Reg_Get, Wq1 by Mount_Check and Wq2 by Back_Up_Jikko, so
    ''' their contents only last until the next split.
    ''' </summary>
    Public Wq() As String
    Public Wq1() As String
    Public Wq2() As String

    Public RegVerNo As String
    Public Reg_Start As String
    ''' <summary>
    ''' Reg_appl and Reg_key together name the place where SaveSetting and GetSetting keep every
    ''' value below.
    ''' </summary>
    Public Reg_key As String = "AnshinBackup"
    '
    Public II_CurRg As Long
    ''' <summary>
    ''' All RegWq* arrays are parallel: the same index describes one configured row. RegWqSkip and
    ''' RegWqGSkip are "" or "&lt;skip&gt;" when a volume of that row is not mounted.
    ''' </summary>
    Public RegWqSkip() As String
    Public RegWqFF() As String
    Public RegWqFV() As String
    Public RegWqTF() As String
    Public RegWqTV() As String
    Public RegWqGF() As String
    Public RegWqGV() As String
    Public RegWqGSkip() As String
    Public RegWqGO() As String

    ''' <summary>
    ''' Kept as strings exactly as stored. The "Option" value holds Interval, Delete, DaySedai,
    ''' MonthSedai, YearSedai and PathnmTO, in that order.
    ''' </summary>
    Public Opt_NormalEnd As String
    Public Opt_DaySedai As String
    Public Opt_MonthSedai As String
    Public Opt_YearSedai As String
    Public Opt_OldDaySedai As String    '取り扱い変更忘れ時警告による
    Public Opt_OldMonthSedai As String
    Public Opt_OldYearSedai As String
    Public Opt_Interval As String
    Public Opt_Delete As String
    Public Opt_GenFol As String
    Public Opt_GenVol As String
    Public Opt_PathnmTO As String
    '
    Public CurVol() As String = {""}
    ''' <summary>
    ''' Mount_Check reads Ld_Fol and Ld_Vol and rewrites Ld_Fol; Ld_Skip ends as "" on a match or
    ''' "&lt;skip&gt;" when no drive carries the label.
    ''' </summary>
    Private Ld_Vol As String
    Private Ld_Fol As String
    Private Ld_Skip As String
    '
    Public Gen_Fol() As String
    Public Gen_Vol() As String
    Public Gen_Option() As String
    Public IGenFol As Long
    Public Version_No As String = "V1.1"
    Public Reg_appl As String = "Zentaza"
    '
    Private Skipcnt As Integer = 0

    '------------------------------------------------------------------
    ' Sub Name    : Gen_ichiran
    ' Input Data  :  ( 入力 )
    ' Inout Data:  ( 入力 / 出力 )
    ' Output Data :  ( 出力 )
    ' DATE&TIME   : 2013/10/28  07:37:00
    ' FUNCTION    : 世代管理するフオルダ、ボリューム名一覧を作成する
    '------------------------------------------------------------------
    Sub Gen_ichiran()
        Dim i As Long
        Dim j As Long
        Dim GF As Long = RegWqGF.GetUpperBound(0)
        ' Entries are stored from index 1; index 0 of Gen_Fol, Gen_Vol and Gen_Option stays
        ' unused. A row without a generation folder is dropped, and so is a row whose folder and
        ' volume both match an entry already collected, so the first row's option is kept.
        IGenFol = 0
        ReDim Gen_Fol(0)
        ReDim Gen_Vol(0)
        ReDim Gen_Option(0)
        ' Example: RegWqGF = ("X:\a", "", "X:\a") with RegWqGV all "V" gives IGenFol = 1, holding
        ' only the first row's option.
        For i = 0 To GF
            Dim sw_dup As Boolean = (RegWqGF(i) = "")
            ' On the first kept row IGenFol is 0, so this loop does not run.
            For j = 1 To IGenFol
                If RegWqGF(i) = Gen_Fol(j) And RegWqGV(i) = Gen_Vol(j) Then
                    sw_dup = True
                    Exit For
                End If
            Next
            If sw_dup = False Then
                IGenFol = IGenFol + 1
                ReDim Preserve Gen_Fol(IGenFol)
                ReDim Preserve Gen_Vol(IGenFol)
                ReDim Preserve Gen_Option(IGenFol)
                Gen_Fol(IGenFol) = RegWqGF(i)
                Gen_Vol(IGenFol) = RegWqGV(i)
                Gen_Option(IGenFol) = RegWqGO(i)
            End If
        Next
    End Sub
    '------------------------------------------------------------------
    ' Sub Name    : Reg_Put
    ' Input Data  :  ( 入力 )
    ' Inout Data:  ( 入力 / 出力 )
    ' Output Data :  ( 出力 )
    ' DATE&TIME   : 2013/10/27  07:37:00
    ' FUNCTION    : レジストリへ設定内容をセット書込み
    '------------------------------------------------------------------
    Sub Reg_Put()
        Dim i As Long
        Dim wk As String = ""
        '世代数を縮めた時警告を表示する
        If Not Opt_OldDaySedai > Opt_DaySedai And Not Opt_OldMonthSedai > Opt_MonthSedai And Not Opt_OldYearSedai > Opt_YearSedai Then
        Else
            MsgBox("保管世代数を減らしました。過去の分の削除は自分でおこなってください。")
            Opt_OldDaySedai = Opt_DaySedai              '変更後の数値(世代縮小警告表示用記憶)
            Opt_OldMonthSedai = Opt_MonthSedai
            Opt_OldYearSedai = Opt_YearSedai
        End If
        'Version
        wk = RegVerNo & ",,,,,,,,,,"
        SaveSetting(Reg_appl, Reg_key, "Version", wk)
        'Option
        wk = Opt_Interval & "," & Opt_Delete & "," & Opt_DaySedai & "," & Opt_MonthSedai & "," & Opt_YearSedai & "," & Opt_PathnmTO + ",,,,,"
        SaveSetting(Reg_appl, Reg_key, "Option", wk)
        'FromFolder
        wk = ""
        ' Every list loop below filters on RegWqFF(i), even when it writes another array. A row is
        ' therefore kept or dropped across all seven values together, and the other arrays must be
        ' at least as long as RegWqFF. Each value is followed by a comma, so rows "A" and "B"
        ' become "A,B,", which splits back to three items with an empty last one.
        For i = 0 To RegWqFF.GetUpperBound(0)
            If Not RegWqFF(i) = "" Then
                wk = wk + RegWqFF(i) + ","
            End If
        Next
        SaveSetting(Reg_appl, Reg_key, "FromFolder", wk)
        'FromVolume
        wk = ""
        For i = 0 To RegWqFF.GetUpperBound(0)
            If Not RegWqFF(i) = "" Then
                wk = wk + RegWqFV(i) + ","
            End If
        Next
        SaveSetting(Reg_appl, Reg_key, "FromVolume", wk)
        'To
        wk = ""
        For i = 0 To RegWqFF.GetUpperBound(0)
            If Not RegWqFF(i) = "" Then
                wk = wk + RegWqTF(i) + ","
            End If
        Next
        SaveSetting(Reg_appl, Reg_key, "ToFolder", wk)
        wk = ""
        For i = 0 To RegWqFF.GetUpperBound(0)
            If Not RegWqFF(i) = "" Then
                wk = wk + RegWqTV(i) + ","
            End If
        Next
        SaveSetting(Reg_appl, Reg_key, "ToVolume", wk)
        'GenFolder
        wk = ""
        For i = 0 To RegWqFF.GetUpperBound(0)
            If Not RegWqFF(i) = "" Then
                wk = wk + RegWqGF(i) + ","
            End If
        Next
        SaveSetting(Reg_appl, Reg_key, "GenFolder", wk)
        'GenVolume
        wk = ""
        For i = 0 To RegWqFF.GetUpperBound(0)
            If Not RegWqFF(i) = "" Then
                wk = wk + RegWqGV(i) + ","
            End If
        Next
        SaveSetting(Reg_appl, Reg_key, "GenVolume", wk)
        'GenOpt
        wk = ""
        For i = 0 To RegWqFF.GetUpperBound(0)
            If Not RegWqFF(i) = "" Then
                wk = wk + RegWqGO(i) + ","
            End If
        Next
        SaveSetting(Reg_appl, Reg_key, "GenOption", wk)
        ' The leading " ," places Opt_GenFol, Opt_GenVol and Reg_Start at indexes 1 to 3, which
        ' Reg_Get reads.
        SaveSetting(Reg_appl, Reg_key, "Sedai", " ," & Opt_GenFol & "," & Opt_GenVol & "," & Reg_Start + ",,,,,,,,,,")
        ' The "NormalEnd" marker is written after every other value.
        wk = "NormalEnd"
        SaveSetting(Reg_appl, Reg_key, "NormalEnd", wk)
    End Sub
    '------------------------------------------------------------------
    ' Sub Name    : Reg_Get
    ' Input Data  :  ( 入力 )
    ' Inout Data:  ( 入力 / 出力 )
    ' Output Data :  ( 出力 )
    ' DATE&TIME   : 2013/10/27  07:37:00
    ' FUNCTION    :  Register からの取得
    '------------------------------------------------------------------
    Sub Reg_Get()
        Dim Ver, Opt, FromFolder, FromVolume, ToFolder, ToVolume, GenFolder, GenVolume, GenOption, Sedai As String
        ' "None" marks a missing Version value and selects the defaults branch.
        Ver = GetSetting(Reg_appl, Reg_key, "Version", "None")
        If Not Ver = "None" Then
            RegVerNo = Ver
            Opt = GetSetting(Reg_appl, Reg_key, "Option", "None")
            ' Needs at least six fields; Reg_Put writes six values plus padding commas.
            Wq = Opt.Split(",")
            Opt_Interval = Wq(0)
            Opt_Delete = Wq(1)
            Opt_DaySedai = Wq(2)
            Opt_OldDaySedai = Opt_DaySedai              '変更後の数値(世代縮小警告表示用記憶)
            Opt_MonthSedai = Wq(3)
            Opt_OldMonthSedai = Opt_MonthSedai
            Opt_YearSedai = Wq(4)
            Opt_OldYearSedai = Opt_YearSedai
            Opt_PathnmTO = Wq(5)
            ' The default ",,," splits into four empty entries, which the later loops treat as
            ' unused rows.
            FromFolder = GetSetting(Reg_appl, Reg_key, "FromFolder", ",,,")
            FromVolume = GetSetting(Reg_appl, Reg_key, "FromVolume", ",,,")
            ToFolder = GetSetting(Reg_appl, Reg_key, "ToFolder", ",,,")
            ToVolume = GetSetting(Reg_appl, Reg_key, "ToVolume", ",,,")
            GenFolder = GetSetting(Reg_appl, Reg_key, "GenFolder", ",,,")
            GenVolume = GetSetting(Reg_appl, Reg_key, "GenVolume", ",,,")
            GenOption = GetSetting(Reg_appl, Reg_key, "GenOption", ",,,")
            'Get_NormalEnd
            Opt_NormalEnd = GetSetting(Reg_appl, Reg_key, "NormalEnd", "")
            '世代リピートタイプ
            Sedai = GetSetting(Reg_appl, Reg_key, "Sedai", "")
            ' Replacing an empty value with commas ensures indexes 1 to 3 exist, so the three
            ' settings below become "".
            If Sedai = "" Then
                Sedai = ",,,,,"
            End If
            Wq = Sedai.Split(",")
            Opt_GenFol = Wq(1)
            Opt_GenVol = Wq(2)
            Reg_Start = Wq(3)
        Else    '初期値設定
            Opt_Delete = "NoDEL"    ' DEL / NoDEL
            Opt_Interval = "30"     '±30 ,050
            Opt_DaySedai = "3"      ' 3     3
            Opt_MonthSedai = "1"
            Opt_YearSedai = "1"
            Reg_Start = "M"         ' Setting day ,month
            ' M  ,  D
            FromFolder = ",,,"
            FromVolume = ",,,"
            ToFolder = ",,,"
            ToVolume = ",,,"
            GenFolder = ",,,"
            GenVolume = ",,,"
            GenOption = ",,,"
        End If
        'Set Backup value
        RegWqFF = FromFolder.Split(",")
        RegWqFV = FromVolume.Split(",")
        RegWqTF = ToFolder.Split(",")
        RegWqTV = ToVolume.Split(",")
        RegWqGF = GenFolder.Split(",")
        RegWqGV = GenVolume.Split(",")
        RegWqGO = GenOption.Split(",")
        Dim iSkip, Gf As Long
        ' Every skip mark starts as "", so a "<skip>" set by a later mount check reflects only the
        ' current drives.
        Gf = RegWqFF.GetUpperBound(0)
        ReDim RegWqSkip(Gf)             'skip情報を追加
        ReDim RegWqGSkip(Gf)
        For iSkip = 0 To Gf
            RegWqSkip(iSkip) = ""
            RegWqGSkip(iSkip) = ""
        Next
    End Sub
    '------------------------------------------------------------------
    ' Sub Name    : Logical_Dev_Set  
    ' Input Data  :  ( 入力 )
    ' Inout Data:  ( 入力 / 出力 )
    ' Output Data :  ( 出力 )
    ' DATE&TIME   : 2013/10/21  16:46:50
    ' FUNCTION    :  ボリューム名とドライブ文字名を一致させる
    '------------------------------------------------------------------

    Sub Logical_Dev_Set()
        'ドライブ一覧とボリューム名一覧、名前があること。
        Mount_Dev_Ichiran()
        'バックアップのFrom,Toボリューム名からドライブ文字名を作成する
        Dim rpcnt As Long
        ' Mount_Dev_Ichiran has just refreshed CurVol, which Mount_Check needs. For each non-empty
        ' row, the source and then the destination drive letter are rewritten from the volume
        ' label. A row is marked "<skip>" if either side is not mounted; this loop never clears
        ' the mark.
        For rpcnt = 0 To RegWqFF.GetUpperBound(0)
            'チェック済みはパス
            If RegWqFF(rpcnt) = "" Then Continue For
            Ld_Fol = RegWqFF(rpcnt)
            Ld_Vol = RegWqFV(rpcnt)
            Mount_Check()
            RegWqFF(rpcnt) = Ld_Fol
            ' Ld_Skip is "" after a match, so only a missing volume sets the mark.
            If Ld_Skip = "<skip>" Then
                RegWqSkip(rpcnt) = Ld_Skip
            End If
            Ld_Fol = RegWqTF(rpcnt)
            Ld_Vol = RegWqTV(rpcnt)
            Mount_Check()
            RegWqTF(rpcnt) = Ld_Fol
            If Ld_Skip = "<skip>" Then
                RegWqSkip(rpcnt) = Ld_Skip
            End If
        Next
    End Sub
    '------------------------------------------------------------------
    ' Sub Name    : Sedai_Logical_Dev_Set
    ' Input Data  :  ( 入力 )
    ' Inout Data:  ( 入力 / 出力 )
    ' Output Data :  ( 出力 )
    ' DATE&TIME   : 2013/10/28  08:05:22
    ' FUNCTION    : 世代管理用フオルダ、Toのボリューム、ドライブ換装チェック
    '------------------------------------------------------------------

    Sub Sedai_Logical_Dev_Set()
        'ドライブ一覧とボリューム名一覧、名前があること。
        Mount_Dev_Ichiran()
        'バックアップのFrom,Toボリューム名からドライブ文字名を作成する
        Dim GF As Long = RegWqGF.GetUpperBound(0)
        Dim rpcnt As Long
        For rpcnt = 0 To GF
            If Not RegWqGF(rpcnt) = "" Then
                Ld_Fol = RegWqGF(rpcnt)
                Ld_Vol = RegWqGV(rpcnt)
                Mount_Check()
                RegWqGF(rpcnt) = Ld_Fol
                ' The mark is reset when the generation folder resolves. A missing destination
                ' volume afterwards still sets "<skip>", so either side failing leaves the row
                ' skipped.
                If Ld_Skip = "<skip>" Then
                    RegWqGSkip(rpcnt) = Ld_Skip
                Else
                    RegWqGSkip(rpcnt) = ""
                    RegWqGF(rpcnt) = Ld_Fol
                End If
                Ld_Fol = RegWqTF(rpcnt)
                Ld_Vol = RegWqTV(rpcnt)
                Mount_Check()
                RegWqTF(rpcnt) = Ld_Fol
                If Ld_Skip = "<skip>" Then
                    RegWqGSkip(rpcnt) = Ld_Skip
                Else
                    RegWqTF(rpcnt) = Ld_Fol
                End If
            End If
        Next
    End Sub
    '------------------------------------------------------------------
    ' Sub Name    : Mount_Dev_Ichiran
    ' Input Data  :  ( 入力 )
    ' Inout Data:  ( 入力 / 出力 )
    ' Output Data :  ( 出力 )
    ' DATE&TIME   : 2013/10/28  18:30:09
    ' FUNCTION    : ドライブ一覧とボリューム名一覧を作成する
    '------------------------------------------------------------------
    Sub Mount_Dev_Ichiran()
        Dim drives() As String
        ' Drive strings look like "F:\", so splitting on ":" leaves the letter in DrvPart(0).
        drives = System.IO.Directory.GetLogicalDrives()
        Dim iDrv As Long
        Dim DrvPart() As String
        Dim DrvInfo As System.IO.DriveInfo

        For iDrv = 0 To drives.GetUpperBound(0)
            DrvPart = drives(iDrv).Split(":")
            DrvInfo = New System.IO.DriveInfo(drives(iDrv))
            ' Growing CurVol one index at a time keeps CurVol(iDrv) aligned with drives(iDrv).
            ReDim Preserve CurVol(iDrv)
            CurVol(iDrv) = ""
            Try
                CurVol(iDrv) = DrvInfo.VolumeLabel
                ' The "SYSTEM" name matches the default that Mount_Check uses for rows with no
                ' volume label.
                If CurVol(iDrv) = "" And DrvPart(0) = "C" Then
                    CurVol(iDrv) = "SYSTEM"
                End If
            Catch ex As Exception
                CurVol(iDrv) = "Non Mount"
            End Try
        Next
    End Sub
    '------------------------------------------------------------------
    ' Sub Name    : Mount_Check()
    ' Input Data  :  ( 入力 )
    ' Inout Data:  ( 入力 / 出力 )
    ' Output Data :  ( 出力 )
    ' DATE&TIME   : 2013/10/21  17:01:31
    ' FUNCTION    :   Volume名とドライブ文字の対応を作成する
    '------------------------------------------------------------------

    Sub Mount_Check()
        ' Example: Ld_Fol "E:\Data" and Ld_Vol "BK1" with drives C:\ and F:\ labeled "SYSTEM" and
        ' "BK1" gives Ld_Fol "F:\Data" and Ld_Skip "". The stored letter is ignored, and only the
        ' label decides the drive.
        Dim drives() As String
        drives = System.IO.Directory.GetLogicalDrives()
        ' Stays "<skip>" unless a drive matches, which tells callers the volume is absent.
        Ld_Skip = "<skip>"
        Dim iUb, jDrv As Long
        Dim Ld_VolLb As String
        Dim FolPart() As String
        Dim DrvPart() As String
        '

        FolPart = Ld_Fol.Split(":")
        iUb = drives.GetUpperBound(0)
        ' Preserve keeps the labels from Mount_Dev_Ichiran and sizes CurVol to the current drive
        ' count.
        ReDim Preserve CurVol(iUb)
        Ld_VolLb = ""
        For jDrv = 0 To drives.GetUpperBound(0)
            ' With no stored label, only drive C is accepted, as "SYSTEM", and the folder's own
            ' letter must also be C. Reaching any other drive in this scan shows a message and
            ' restarts the application.
            If Ld_Vol = "" Then '存在チェックを行う　C=SYSTEM　AS DEFAULT
                Wq1 = Split(drives(jDrv), ":")
                If Wq1(0) = "C" Then
                    Ld_VolLb = "SYSTEM"
                Else
                    MsgBox("装置　" + drives(jDrv) + "　にボリューム名がありません。安心バックアップはボリューム名が必要です。 ")
                    Application.Restart()
                End If
                If CurVol(jDrv) = Ld_VolLb And Wq1(0) = FolPart(0) Then
                    Ld_Skip = FolPart(0)
                    Exit For
                Else
                    Continue For
                End If
            End If
            'ドライブ文字名
            If CurVol(jDrv) = Ld_Vol Then
                DrvPart = drives(jDrv).Split(":")
                Ld_Skip = DrvPart(0)
                Exit For
            End If
        Next
        If Ld_Skip = "<skip>" Then
        Else
            ' FolPart(1) is the text after the first colon, so Ld_Fol must contain a drive colon.
            ' Clearing Ld_Skip signals success to the callers.
            Ld_Fol = Ld_Skip & ":" & FolPart(1)
            Ld_Skip = ""
        End If
    End Sub
    'ドライブの空領域確認
    'FIX値 TotalSpace  ，　Totalfree Spaceをモニタすることで空領域を確保している
    '  CALL   Volume指定(DRV:)
    'ドライブの空領域確認(ドライブ指定)
    Sub Drv_Free_Space(ByVal ChkDrv)
        ' 入力そのまま使えない
        Dim Aa = ChkDrv
        Dim dp() As String
        Dim dr As String
        Dim DrvInfo As System.IO.DriveInfo
        ' ChkDrv has no declared type, so this Split is resolved at run time on whatever was
        ' passed.
        dp = Aa.split(":")
        ' Input without a colon returns at once and leaves the Drv* globals at their earlier
        ' values.
        If dp.GetUpperBound(0) < 1 Then Exit Sub
        'C:\などドライブ名が取り出せない
        '文字列でないParamerterがかえされる
        dr = dp(0)
        ' DrvTyp is set before the Try. When a later read fails, only DrvForm changes, and the
        ' size strings keep their previous values.
        DrvInfo = New System.IO.DriveInfo(dr)
        DrvTyp = DrvInfo.DriveType.ToString
        Try
            DrvForm = DrvInfo.DriveFormat
            ' The "N" format adds group separators and two decimal places.
            DrvTotalSize = DrvInfo.TotalSize.ToString("N")
            '※NFSだと例外
            'System.NotSupportedException
            'The drive is not mounted.
            'ドライブがマウントされていません。
            DrvFreeSize = DrvInfo.TotalFreeSpace.ToString("N")
        Catch ex As Exception
            DrvForm = "不明"
        End Try
    End Sub
    'バックアップのFolderをエリアにコピーする
    Sub Back_Up_Jikko()
        'Backup Files Count
        '登録順実行
        Dim FtwCD As Date
        Dim FfwLW As Date
        '
        Dim ChkF As Boolean
        'To Folder exists Check，・Not exist ==> CREATE
        Dim ChkNrm As String
        Dim T As Integer = 0
        Dim wn As Integer
        Dim Twn As Long
        Dim jjj As Long = jj
        '
        Dim jj_UpDate As Boolean
        Dim FileAtrTo_Change As Boolean
        Dim File As String
        Dim dir() As String
        Dim CurDir As String
        'Inital Value
        '      jj:FileCount=0 , (jjTo:Copied File Count=0)
        'Parent Dir ==> Child Dir ==> Next child ...
        'Child Dir Setting
        Dim DoFromM As String
        ' The first pass expands DoFrom breadth-first: jj grows while T walks toward it, so every
        ' descendant is reached. Example: D:\A containing B, which contains C, gives T=1 adding
        ' D:\A\B (jj=2), T=2 adding D:\A\B\C (jj=3), and T=3 adding nothing. Missing folders are
        ' passed over.
        While T < jj
            T = T + 1
            DoFromM = DoFrom(T)
            If Not System.IO.Directory.Exists(DoFromM) Then
            Else
                ' 空フオルダは登録しない（verup.target.に対応する）
                dir = System.IO.Directory.GetDirectories(DoFromM)
                For Each CurDir In dir
                    If CurDir = "" Then
                    Else
                        jj = jj + 1
                        ReDim Preserve DoFrom(jj)
                        DoFrom(jj) = CurDir
                    End If
                Next
            End If
        End While
        ' Reset so the copy pass walks the expanded list again from index 1.
        T = 0
        'Default Setting
        ChkF = False
        'Check  Dir Exist
        If DoToFol = "" Then
            ' Without a destination root the run is abandoned by restarting the application.
            Application.Restart()
            Exit Sub
        End If

        ' A failure to create the root, such as a powered-off device, shows a message and restarts
        ' the application.
        Try
            If System.IO.Directory.Exists(DoToFol) Then         'Exist   File
            Else
                System.IO.Directory.CreateDirectory(DoToFol)
            End If
        Catch ex As Exception
            ChkF = True
        End Try
        '装置換装忘れ警告
        If ChkF Then
            MsgBox("0001 " + "装置の電源が入っていません。電源をいれてしばらく間を置いて再度実行してください。" & DoToFol)
            Application.Restart()
            Exit Sub
        End If
        Dim Message As String
        'Default Setting
        Message = ""
        Dim ToTime As System.DateTime
        '---------------------------------------------------
        'Execute's
        Dim sw_find_ver As Boolean = False
        ' The second pass maps each source folder to a destination folder and then copies its
        ' files. No subfolders are scanned here, because pass one already listed them.
        While T < jj
            T = T + 1
            DoFromM = DoFrom(T)
            ' True means the destination folder already existed; when the folder is created below,
            ' this becomes False and every file is copied without comparing times.
            jj_UpDate = True
            ReDim Preserve DoTo(T)

            '
            Dim LF_File_TO_Cde() As String
            Dim LF_File_TO As String
            LF_File_TO_Cde = DoFromM.Split(":")

            ' Example: DoToFol "F:\Bk\Now\DATA" and source "D:\Work\x" give
            ' "F:\Bk\Now\DATA\Work\x".
            If Sw_ProType = 1 Then  '通常バックアップ
                '
                LF_File_TO = DoToFol & LF_File_TO_Cde(1)
                'DoToFolは再スタートの判断と使ってはいけない　残骸あり
            Else    '世代ネームフオルダ作成のため（ファイルコピー用）
                ' Only the parts after the first one equal to DoToFolSuffix are appended, and the
                ' part right after it is skipped by the extra Twn step. Example:
                ' "F:\Bk\Now\V1\Work\x" adds "\Work\x" to DoToFol.
                DoFromM = DoFrom(T)     'FromのFolder作成＝＞スタート
                Wq2 = DoFromM.Split("\")
                wn = Wq2.GetUpperBound(0)
                LF_File_TO = DoToFol
                sw_find_ver = False
                For Twn = 0 To wn
                    If sw_find_ver = True Then
                        LF_File_TO = LF_File_TO + "\" + Wq2(Twn)
                    End If
                    If Wq2(Twn) = DoToFolSuffix Then
                        sw_find_ver = True
                        Twn = Twn + 1
                    End If
                Next
            End If

            DoTo(T) = LF_File_TO
            LnFF = "" '(From list Dataset End)
            LnFT = LF_File_TO
            'To_Folderが存在するかチェック　なければ作成　
            ChkNrm = LnFT
            If System.IO.Directory.Exists(LnFT) Then
                ' Exist   File
            Else
                System.IO.Directory.CreateDirectory(LnFT)
                jj_UpDate = False
                LnMg = "フォルダ作成"
                Line_Hyoji()
            End If
            'From側ファイルが存在するかチェック
            If System.IO.Directory.Exists(DoFromM) Then
            Else
                ' A source folder that vanished since the scan ends the whole run with a restart,
                ' and no later folders are processed.
                MsgBox("0002 " + " Volume名変更が反映されていません。切替えの済んでいないボリュームを搭載してボリューム名を切替えください。" & DoFromM)
                Application.Restart()
                ' 存在しない（別ボリューム）フオルダ処理中止 ＝＞　更新後最初から実行
                Exit Sub
            End If
            'カレント　フオルダ　ファイル複数存在判定
            If System.IO.Directory.GetFiles(DoFromM).GetUpperBound(0) < 0 Then
            Else
                'カレント　フオルダ　ファイル複数
                For Each File In System.IO.Directory.GetFiles(DoFromM)

                    ' A file is copied when the destination folder is new, when the destination
                    ' file is missing, or when the source was last written strictly later.
                    FileAtrTo_Change = False
                    Wq2 = File.Split("\")
                    wn = Wq2.GetUpperBound(0)
                    ' ChkNrm keeps the destination folder, because LF_File_TO is reused for each
                    ' file's full path.
                    LF_File_TO = ChkNrm & "\" & Wq2(wn)  'To File ,Dir Create&Copy
                    If jj_UpDate = False Then
                        '         一度もしていなければ全部コピー
                        FileAtrTo_Change = True
                    Else
                        ' Both times are read in UTC, so the comparison does not depend on the
                        ' local time zone. Equal or older sources are skipped.
                        If System.IO.File.Exists(LF_File_TO) Then
                            'ファイル大新旧チェック
                            FfwLW = System.IO.File.GetLastWriteTimeUtc(File)
                            FtwCD = System.IO.File.GetLastWriteTimeUtc(LF_File_TO)
                            Dim lc As Integer
                            ' ファイル存在し、新しいなら
                            lc = DateTime.Compare(FfwLW, FtwCD)
                            If lc > 0 Then   ' 比較対象(detaile)とComparandeと同じなら0、
                                FileAtrTo_Change = True
                            End If
                        Else
                            FileAtrTo_Change = True
                        End If
                    End If
                    If FileAtrTo_Change = True Then
                        ' The copy overwrites the target. Copying the three timestamps afterwards
                        ' makes the next run compare against the source's own write time.
                        System.IO.File.Copy(File, LF_File_TO, True)
                        Try
                            '
                            ToTime = System.IO.File.GetCreationTime(File)
                            System.IO.File.SetCreationTime(LF_File_TO, ToTime)
                            '
                            ToTime = System.IO.File.GetLastWriteTime(File)
                            System.IO.File.SetLastWriteTime(LF_File_TO, ToTime)
                            '
                            ToTime = System.IO.File.GetLastAccessTime(File)
                            System.IO.File.SetLastAccessTime(LF_File_TO, ToTime)
                        Catch ex As Exception
                            '　　　アクセスが否設定エラーは無視
                        End Try
                        LnFF = File
                        LnFT = LF_File_TO
                        LnMg = "バックアップ"
                        Line_Hyoji()
                        '
                        BackUpFile = BackUpFile + 1
                        CurDirBkup = CurDirBkup + 1
                        Skipcnt = 0
                    Else
                        Skipcnt = Skipcnt + 1
                        ' After 3000 consecutive unchanged files, only the time label is refreshed
                        ' so the window keeps repainting during long scans.
                        If Skipcnt > 3000 Then
                            Skipcnt = 0
                            '処理中カウント
                            'GUI応答なし(待ちとうじょう)にならないよう
                            Select Case Sw_ProType
                                Case 1
                                    バックアップ処理.Label8.Text = Now()
                                    バックアップ処理.Refresh()
                                Case 2
                                    世代管理処理実行.Label8.Text = Now()
                                    世代管理処理実行.Refresh()
                            End Select
                        End If
                    End If
                Next File
            End If
        End While
    End Sub
    'Sw_ProType  1..Backup   2..世代管理サービス実行
    Sub Line_Hyoji()
        '--
        Select Case Sw_ProType
            ' Inserting at index 0 puts the newest line on top. Label9 shows the copy count and
            ' Label8 the current time; other Sw_ProType values show nothing.
            Case 1
                バックアップ処理.ListBox1.Items.Insert(0, LnMg & " ==> " & LnFT)
                Linecnt = Linecnt + 1

                'FormLable Fefleash
                バックアップ処理.Label9.Text = BackUpFile
                バックアップ処理.Label8.Text = Now()
                バックアップ処理.Refresh()
            Case 2
                世代管理処理実行.ListBox1.Items.Insert(0, LnMg & " ==> " & LnFT)
                Linecnt = Linecnt + 1

                'FormLable Fefleash
                世代管理処理実行.Label9.Text = BackUpFile
                世代管理処理実行.Label8.Text = Now()
                世代管理処理実行.Refresh()
        End Select
    End Sub

    '古いの削除（世代管理）
    Public DelFileCnt As Long = 0
    ''' <summary>
    ''' Row ii's backup lives at RegWqTF(ii)\Now\RegWqFV(ii) followed by the source path without its
    ''' drive. This routine walks that tree breadth-first and pairs each backup folder with its
    ''' source folder for Del_File_Check. Example: TF "F:\Bk", FV "DATA", FF "D:\Work" gives Tfw
    ''' "F:\Bk\Now\DATA\Work" and FfW "D:\Work".
    ''' </summary>
    Sub Delete_Restore_Shori()
        '複数対応にクリア
        IiDel = 0
        Dim WqWork() As String
        Dim WqidbjWK() As String
        Dim Twn As Integer
        Dim WqCurDir As String
        Dim Wqwfile() As String
        Dim TAnshinFolder As String
        '1  Restore / Backup Folder
        TAnshinFolder = (RegWqTF(ii) & "\" & DoToFolSuffix & "\" & RegWqFV(ii))
        Tfw = TAnshinFolder
        'Ffw→fwとしてDelファイルもとめる
        WqidbjWK = RegWqFF(ii).Split(":")
        Tfw = Tfw & WqidbjWK(1)
        'ファイル　Loopをフォルダ　Loopで囲う
        kk = 0
        ' WqWork is used from index 1; Twn counts the queued folders and kk is the read position.
        Twn = 1
        ReDim Preserve WqWork(Twn)
        WqWork(Twn) = Tfw

        FfW = RegWqFF(ii)
        ' With the source root missing, nothing in its backup is deleted.
        If Not System.IO.Directory.Exists(FfW) Then Exit Sub
        'Ffw→Fwとしてファイルチェック
        Del_File_Check()
        '再帰(Folder有り)は並べる
        While kk < Twn
            ' Each subfolder is checked as soon as it is found and is listed again when dequeued.
            ' A folder deleted by that check fails the Exists test below and is not expanded.
            kk = kk + 1
            www = WqWork(kk)
            If System.IO.Directory.Exists(www) Then
                '
                Wqwfile = System.IO.Directory.GetDirectories(www)
                '
                For Each WqCurDir In Wqwfile
                    Tfw = WqCurDir
                    If Tfw = "" Then
                    Else
                        Twn = Twn + 1
                        '数値データ領域拡張現行値コピー
                        ReDim Preserve WqWork(Twn)
                        WqWork(Twn) = Tfw
                        ' Example: "F:\Bk\Now\DATA\Work\x" first becomes
                        ' "D:F:\Bk\Now\DATA\Work\x", and removing the backup root leaves
                        ' "D:\Work\x".
                        FfW = WqidbjWK(0) & ":" & Tfw
                        'WorkFolder replace till RootKey
                        FfW = FfW.Replace(TAnshinFolder, "")
                        Del_File_Check()
                    End If
                Next
            End If
        End While
    End Sub
    ''' <summary>
    ''' Checks one backup folder (Tfw) against its source (FfW). If the source exists, each backup
    ''' file whose name is missing from it is deleted, but only with Opt_Delete "DEL". If the source
    ''' is gone and "DEL" is set, the whole backup folder is deleted recursively and counted as one.
    ''' </summary>
    Sub Del_File_Check()
        Dim Splfile() As String
        Dim DeleteTo As String
        'ファイルチェックSkipカウントクリア
        Skipcnt = 0
        'Ffw＝＞元ファイル

        Dim fil As String = ""
        If System.IO.Directory.Exists(FfW) Then
            Try
                For Each fil In System.IO.Directory.GetFiles(Tfw)
                    Splfile = fil.Split("\")
                    ' Writes the module-level i, not a local one.
                    i = Splfile.GetUpperBound(0)
                    DeleteTo = FfW & "\" & Splfile(i)
                    If Not System.IO.File.Exists(DeleteTo) Then
                        'Delete Option
                        If Opt_Delete = "DEL" Then
                            System.IO.File.Delete(fil)
                            LnMg = "ファイル削除"
                            LnFF = ""
                            LnFT = fil
                            Line_Hyoji()
                            Skipcnt = 0
                            DelFileCnt = DelFileCnt + 1

                        End If
                    Else
                        Skipcnt = Skipcnt + 1
                        ' Same heartbeat as in Back_Up_Jikko: 3000 consecutive kept files refresh
                        ' the time label.
                        If Skipcnt > 3000 Then
                            Skipcnt = 0
                            '処理中カウント
                            'GUI応答なし(待ちとうじょう)にならないよう
                            Select Case Sw_ProType
                                Case 1
                                    バックアップ処理.Label8.Text = Now()
                                    バックアップ処理.Refresh()

                                Case 2
                                    世代管理処理実行.Label8.Text = Now()
                                    世代管理処理実行.Refresh()
                            End Select
                        End If
                    End If
                Next
            Catch ex As Exception
                ' An exception ends the scan of this folder only; the caller goes on with the next
                ' folder.
                MsgBox("障害あり　" & Tfw & "    " & fil)
            End Try
        ElseIf Opt_Delete = "DEL" Then
            '元に存在しないフオルダを削除する
            System.IO.Directory.Delete(Tfw, True)
            ' Logged after the recursive delete, so the line appears only when the delete did not
            ' throw.
            LnMg = "フォルダ削除"
            LnFF = ""
            LnFT = Tfw
            Line_Hyoji()
            DelFileCnt = DelFileCnt + 1
        End If

    End Sub

End Module
