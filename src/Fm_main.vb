Imports System.Text.RegularExpressions
Public Class Fm_main
    Dim KFUN As New KFUN
    ''' <summary>
    ''' Bet list shown in Dgw_zu, one 投注号码 column; Btn_filter_Click and Tsb_import_Click both clear
    ''' it before refilling, so each replaces the list, and Tsb_save_Click writes it out one bet a
    ''' line.
    ''' </summary>
    Public DZU As New DataTable("DZU")

    Private Sub Fm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Together these three styles make the form paint off-screen and only in WM_PAINT, which
        ' keeps the bound grids from flickering on redraw.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' The column must exist before binding and before any row is added, since filter and
        ' import add rows with one value each.
        DZU.Columns.Add("投注号码")
        Dgw_zu.DataSource = DZU
        ' Choosing a lottery raises Cmb_lot_SelectedIndexChanged, which binds its draws and fills
        ' Cmb_q; DZU is already bound by then.
        If My.Settings.DefaultLot = Nothing Then Cmb_lot.SelectedIndex = 0 Else Cmb_lot.Text = My.Settings.DefaultLot
        Timer2.Start()
    End Sub

    Private Sub Fm_main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing the main window also closes Fm_start, so the two go away together.
        Fm_start.Close()
    End Sub

    Private Sub Cmb_lot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_lot.SelectedIndexChanged
        Dim bs As BindingSource = Fm_start.F_Datasource(KFUN.F_dataCode(Cmb_lot.Text))
        ' 期号 is a String column, so this is text order: it puts the newest issue first only while
        ' all issue numbers have the same length; "999" would sort above "1000". S_qnum relies on
        ' row 0 being the newest.
        bs.Sort = "期号 DESC"
        Dgw_d.DataSource = bs
        S_qnum()
    End Sub

    Private Sub S_qnum()
        '投注期号: 开奖列表的期号,最新的选中
        Cmb_q.Items.Clear()
        For i = 0 To Dgw_d.RowCount - 1
            Cmb_q.Items.Add(Dgw_d.Rows(i).Cells(0).Value.ToString)
        Next
        ' Row 0 is the newest issue under the DESC sort; an empty table leaves Cmb_q with nothing
        ' selected.
        If Cmb_q.Items.Count > 0 Then Cmb_q.SelectedIndex = 0
    End Sub

    Private Sub Tsb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_update.Click
        Dim index As Integer = KFUN.F_dataCode(Cmb_lot.Text)
        Dim tb As DataTable = Fm_start.F_dbTb(index)
        Dim strA As String
        Try
            Dim wc As New Net.WebClient
            wc.Encoding = System.Text.Encoding.UTF8
            ' The first index is 1 when the table is empty and 0 otherwise; the second picks the
            ' lottery. Any failure, network or otherwise, shows the message and leaves the table
            ' as it was.
            strA = wc.DownloadString(KFUN.F_upDataUrl(IIf(tb.Rows.Count = 0, 1, 0))(index))
        Catch eA As Exception
            KFUN.S_MsgA("无法连接开奖服务器,数据未更新!")
            Exit Sub
        End Try
        ' Each match gives the issue number in group 1 and three single digits in groups 2 to 4,
        ' joined into one draw: opencode "1,4,6" is stored as "146". Entries in any other format
        ' are skipped.
        For Each reMA As Match In Regex.Matches(strA, """expect"":""(\d+)"",""opencode"":""(\d),(\d),(\d)""")
            ' Find uses the 期号 primary key set in kftDataSet, so repeated updates add only issues
            ' not yet stored.
            If tb.Rows.Find(reMA.Groups(1).Value) Is Nothing Then
                tb.Rows.Add(reMA.Groups(1).Value, reMA.Groups(2).Value & reMA.Groups(3).Value & reMA.Groups(4).Value)
            End If
        Next
        Fm_start.S_Mdbupdate()
        S_qnum()
    End Sub

    ''' <summary>
    ''' Shape of a three-dice number: 1 三同, 2 三异 (all different, not a run), 3 三连, 4 二同.
    ''' </summary>
    Public Shared Function F_cal_shape(ByVal s As String) As Integer
        ' Sorting lets each test compare positions: "212" becomes "122", so d(1) = d(2) and the
        ' result is 4. The string must have at least three characters, or d(2) throws.
        Dim d() As Char = s.ToCharArray()
        Array.Sort(d)
        ' The triple test comes first because "111" would also pass the pair test.
        If d(0) = d(2) Then Return 1
        If d(0) = d(1) Or d(1) = d(2) Then Return 4
        ' Reached only with three different digits, so a gap of 2 from smallest to largest means a
        ' run: "243" sorts to "234" and gives 3. "133" also has a gap of 2 but was already caught
        ' as 4 above.
        If Val(d(2)) - Val(d(0)) = 2 Then Return 3
        Return 2
    End Function

    Private Sub Btn_filter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_filter.Click
        ' Chk_s1 to Chk_s4 stand for shapes 1 to 4, indexed by shape minus 1.
        Dim chk() As CheckBox = {Chk_s1, Chk_s2, Chk_s3, Chk_s4}
        DZU.Rows.Clear()
        ' a ≤ b ≤ c yields each of the 56 dice combinations once, in ascending order.
        For a = 1 To 6
            For b = a To 6
                For c = b To 6
                    If chk(F_cal_shape(a & b & c) - 1).Checked Then DZU.Rows.Add(a & b & c)
                Next
            Next
        Next
    End Sub

    Private Function F_path() As String
        ' An empty FilePath setting falls back to the program's folder.
        If My.Settings.FilePath = Nothing Then Return Application.StartupPath
        Return My.Settings.FilePath
    End Function

    Private Sub Tsb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_save.Click
        Dim dlg As New SaveFileDialog()
        dlg.InitialDirectory = F_path()
        dlg.Filter = "文本文件|*.txt"
        If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim lines As New List(Of String)
        For Each r As DataRow In DZU.Rows
            lines.Add(r(0))
        Next
        ' An existing file is overwritten.
        IO.File.WriteAllLines(dlg.FileName, lines)
    End Sub

    Private Sub Tsb_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_import.Click
        Dim dlg As New OpenFileDialog()
        dlg.InitialDirectory = F_path()
        dlg.Filter = "文本文件|*.txt"
        If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        DZU.Rows.Clear()
        For Each line As String In IO.File.ReadAllLines(dlg.FileName)
            ' Blank and whitespace-only lines are skipped, and the rest are trimmed and added as
            ' they are.
            If Trim(line) <> Nothing Then DZU.Rows.Add(Trim(line))
        Next
        ' 导入的投注没有期号
        Cmb_q.SelectedIndex = -1
    End Sub

    Public Sub S_Ime(ByVal box As TextBox)
        ' With IME disabled, the box takes keyboard characters directly and not through an input
        ' method.
        box.ImeMode = Windows.Forms.ImeMode.Disable
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Fm_start.S_regSoft()
    End Sub

    Private Sub Tsb_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_data.Click
        ' Fm_data and Fm_regs open beside this window, while award, sets and about are modal.
        ' Fm_data_Load reads Cmb_lot.Text, so Fm_data shows the lottery selected when it loads.
        Fm_data.Show()
    End Sub

    Private Sub Tsb_award_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_award.Click
        Fm_award.ShowDialog()
    End Sub

    Private Sub Tsb_sets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_sets.Click
        Fm_sets.ShowDialog()
    End Sub

    Private Sub Tsb_regs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_regs.Click
        Fm_regs.Show()
    End Sub

    Private Sub Tsb_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb_about.Click
        Fm_about.ShowDialog()
    End Sub
End Class
