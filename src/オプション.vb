''' <summary>
''' Options dialog that loads shared settings into its controls and writes them back only after
''' confirmation. The radio buttons change Reg_Start at once, while the delete choice and the three
''' period lists stay in the controls until the form is closed. The close menu item compares
''' everything against the values it started from. If anything differs, it asks once whether to keep
''' the changes.
''' </summary>
Public Class オプション
    Dim SwModify As Boolean = False
    Dim Bef_Reg_Start As String

    Sub New()
        InitializeComponent()
        ' Reg_Start is copied before any radio click can overwrite it, because the close handler
        ' needs this copy both to detect a change and to revert it.
        Bef_Reg_Start = Reg_Start

        ' Any Opt_Delete value other than "DEL" selects Nokosu.
        If Opt_Delete = "DEL" Then
            Delete.Checked = 1
        Else
            Nokosu.Checked = 1
        End If

        ' If Reg_Start is not "A", "M" or "C", no radio button starts checked.
        Select Case Reg_Start
            Case "A"
                RadioButton6.Checked = True
            Case "M"
                RadioButton5.Checked = True
            Case "C"
                RadioButton4.Checked = True
        End Select
        ' The integer literals become strings, so each list holds text entries such as "1" to "5".
        Dim KikanYearList() As String = {1, 2, 3, 4, 5}
        KikanYear.Items.AddRange(KikanYearList)

        Dim KikanMonthList() As String = {1, 2, 3, 4, 5, 6}
        KikanMonth.Items.AddRange(KikanMonthList)

        Dim KikanDayList() As String = {1, 2, 3, 4, 5, 6, 7}
        KikanDay.Items.AddRange(KikanDayList)

        KikanDay.SelectedItem = Opt_DaySedai
        KikanMonth.SelectedItem = Opt_MonthSedai
        KikanYear.SelectedItem = Opt_YearSedai


    End Sub
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Reg_Start = "A"

    End Sub
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Reg_Start = "M"

    End Sub
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click

        Reg_Start = "C"

    End Sub
    Private Sub 戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻るToolStripMenuItem.Click
        Dim Buff As String

        ' Each check below can only set SwModify, never clear it, so one differing value is enough
        ' to trigger the prompt.
        If Bef_Reg_Start <> Reg_Start Then SwModify = True
        If Delete.Checked Then
            Buff = "DEL"
        Else
            Buff = "NoDEL"
        End If
        If Opt_Delete <> Buff Then SwModify = True
        If Opt_DaySedai <> KikanDay.SelectedItem Then SwModify = True
        If Opt_MonthSedai <> KikanMonth.SelectedItem Then SwModify = True
        If Opt_YearSedai <> KikanYear.SelectedItem Then SwModify = True

        ' Only Yes writes the Opt_ values and calls Reg_Put; No leaves them as they were and
        ' restores Reg_Start.
        If SwModify Then
            If MessageBox.Show("オプション設定を変更しています。はい=変更結果保持　いいえ=元のまま", "オプション設定の維持確認", _
                               MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Opt_Delete = Buff
                Opt_DaySedai = KikanDay.SelectedItem
                Opt_MonthSedai = KikanMonth.SelectedItem
                Opt_YearSedai = KikanYear.SelectedItem
                Reg_Put()
            Else
                ' Reg_Start is the only value that needs restoring, because the other settings
                ' were never written outside the controls.
                Reg_Start = Bef_Reg_Start
            End If
        End If
        Dispose()
        開始.WindowState = FormWindowState.Normal
    End Sub

End Class
