Partial Public Class Fm_data

    ''' <summary>
    ''' Fills Dgw_c with the draws of the lottery chosen in the main window, oldest first.
    ''' </summary>
    Private Sub Fm_data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tb As DataTable = Fm_start.F_dbTb(KFun.F_dataCode(Fm_main.Cmb_lot.Text))
        ' Rows fetched by an update are appended newest first, so the table is read through a
        ' view sorted by issue number.
        For Each r As DataRowView In New DataView(tb, "", "期号 ASC", DataViewRowState.CurrentRows)
            Dgw_c.Rows.Add(r("期号").ToString, r("开奖号").ToString)
        Next
        Cmb_d_q.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs the view that the clicked menu item is named after; a trailing digit is the s of
    ''' S_TJ_WeiCa and S_TJ_WeiHe.
    ''' </summary>
    Private Sub S_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case CType(sender, ToolStripItem).Name
            Case "S_zshi_dx" : S_zshi_dx()
            Case "S_zshi_nums" : S_zshi_nums()
            Case "S_zshi_jr" : S_zshi_jr()
            Case "S_zshi_zh" : S_zshi_zh()
            Case "S_zshi_012" : S_zshi_012()
            Case "S_zshi_kua" : S_zshi_kua()
            Case "S_zshi_he" : S_zshi_he()
            Case "S_zshi_hew" : S_zshi_hew()
            Case "S_zshi_dwhew" : S_zshi_dwhew()
            Case "S_zshi_dwca" : S_zshi_dwca()
            Case "S_zshi_jwhew" : S_zshi_jwhew()
            Case "S_zshi_weijihew" : S_zshi_weijihew()
            Case "S_TJ_allnum" : S_TJ_allnum()
            Case "S_TJ_Bainum" : S_TJ_Bainum()
            Case "S_TJ_Shinum" : S_TJ_Shinum()
            Case "S_TJ_Genum" : S_TJ_Genum()
            Case "S_TJ_He" : S_TJ_He()
            Case "S_TJ_Hew" : S_TJ_Hew()
            Case "S_TJ_Kuadu" : S_TJ_Kuadu()
            Case "S_TJ_makind" : S_TJ_makind()
            Case "S_TJ_hiscwei" : S_TJ_hiscwei()
            Case "S_TJ_xtDX" : S_TJ_xtDX()
            Case "S_TJ_xtZH" : S_TJ_xtZH()
            Case "S_TJ_xtJR" : S_TJ_xtJR()
            Case "S_TJ_xt012" : S_TJ_xt012()
            Case "S_TJ_WeiCa1" : S_TJ_WeiCa(1)
            Case "S_TJ_WeiCa2" : S_TJ_WeiCa(2)
            Case "S_TJ_WeiCa3" : S_TJ_WeiCa(3)
            Case "S_TJ_WeiHe1" : S_TJ_WeiHe(1)
            Case "S_TJ_WeiHe2" : S_TJ_WeiHe(2)
            Case "S_TJ_WeiHe3" : S_TJ_WeiHe(3)
            Case "S_JH_Onekey" : S_JH_Onekey()
            Case "S_YC_RC" : S_YC_RC()
        End Select
    End Sub

    ''' <summary>
    ''' Clears Dgw_v and gives it n + 1 empty text columns, 0 to n.
    ''' </summary>
    Private Sub S_addcolu_tj(ByVal n As Integer)
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dgw_v.ColumnCount = n + 1
        For i = 0 To n
            Dgw_v.Columns(i).Width = 80
        Next
    End Sub

    ''' <summary>
    ''' As S_addcolu_tj, then columns 0 and 1 get the issue number and draw of the last Cmb_d_q
    ''' draws of Dgw_c, oldest first: empty or "-----" is 50, "全部" is all, else Val of the text.
    ''' </summary>
    Private Sub S_addcolu_comm(ByVal n As Integer)
        Dim qs_ls, qs_tj, c_bznum As Integer
        S_addcolu_tj(n)
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖号"
        Dgw_v.Columns(0).Width = 90
        Dgw_v.Columns(1).Width = 60
        For i = 2 To n
            Dgw_v.Columns(i).Width = 40
        Next
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> Nothing Then qs_ls = qs_ls + 1
        Next
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            qs_tj = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            qs_tj = qs_ls
        Else
            qs_tj = Val(Cmb_d_q.Text)
        End If
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> Nothing Then
                c_bznum = c_bznum + 1
                If c_bznum > (qs_ls - qs_tj) Then Dgw_v.Rows.Add(Dgw_c.Rows(i).Cells(0).Value, Dgw_c.Rows(i).Cells(1).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' As S_addcolu_comm, plus a last row for the coming draw: the issue number one past the last
    ''' and "?" for the draw not yet known.
    ''' </summary>
    Private Sub S_addcolu_jh(ByVal n As Integer)
        S_addcolu_comm(n)
        If Dgw_v.RowCount > 0 Then
            Dgw_v.Rows.Add((CLng(Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0).Value) + 1).ToString, "?")
        End If
    End Sub

    ''' <summary>
    ''' Fills ZiTzu afresh with the 56 three-dice bets in ascending order, 111 to 666, one a row in
    ''' column 0.
    ''' </summary>
    Private Sub S_3x_touzu()
        ZiTzu = New DataTable("ZiTzu")
        ZiTzu.Columns.Add("投注号码")
        For a = 1 To 6
            For b = a To 6
                For c = b To 6
                    ZiTzu.Rows.Add(a & b & c)
                Next
            Next
        Next
    End Sub

End Class
