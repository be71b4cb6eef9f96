' Serves as the startup splash form: on load it fills thirteen tables of a typed dataset from a
' local Access file, checks a web server for a newer version, and after enough timer ticks hides
' itself and shows Fm_main. Other forms also use it as the shared data holder. F_Datasource and
' F_dbTb return parallel arrays of binding sources and tables in the same index order, and
' S_Mdbupdate writes edits back through the table adapter manager. S_regSoft compares the code
' typed in Fm_regs with a registry value and with a list downloaded from the same server; on a
' match it disables parts of Fm_main and records the code in the registry.
Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.Text.RegularExpressions
Public Class Fm_start
    ''' <summary>
    ''' Created with the form but started only in start_Load; its whole job is DataFill.
    ''' </summary>
    Dim MyThread As Thread = New Thread(AddressOf DataFill)
    Delegate Sub myDelegate()
    Dim KFUN As New KFUN
    Public SoftName As String = "大亨快三高级算号器"
    Public SoftVersion As String = "8.41"
    Public tmsA As Integer = 0
    '================================================================================
    Dim mdbPath As String = Application.StartupPath & "\kft.mdb"
    Private Sub start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        '===============================================================================
        MyThread.Start()
        ' The update check runs synchronously on the UI thread, before the database check, so its
        ' notice can appear before the missing-file message.
        S_upSoft()
        '==============================================================================
        If Not My.Computer.FileSystem.FileExists(mdbPath) Then
            Me.TimerA.Stop()
            MsgBox("程序的相关文件已损坏或不存在!" + vbCrLf + _
                   "请重新安装程序后再试,或与作者联系!", MsgBoxStyle.Critical, "抱歉...")
            Application.Exit()
            Exit Sub
        End If
        Fm_main.Text = Me.SoftName + Space(1) + "v" + Me.SoftVersion

        Me.TimerA.Start()
    End Sub
    Private Sub DataFill()
        ' Invoke runs SetFill on the thread that owns the form and waits for it, so the adapters
        ' and dataset are never touched from the background thread.
        Me.Invoke(New myDelegate(AddressOf SetFill))
    End Sub
    Private Sub SetFill()
        Me.KshTableAdapter.Fill(Me.KftDataSet.ksh)
        Me.KjxTableAdapter.Fill(Me.KftDataSet.kjx)
        Me.KhubTableAdapter.Fill(Me.KftDataSet.khub)
        Me.KhnTableAdapter.Fill(Me.KftDataSet.khn)
        Me.KhebTableAdapter.Fill(Me.KftDataSet.kheb)
        Me.KgzTableAdapter.Fill(Me.KftDataSet.kgz)
        Me.KgsTableAdapter.Fill(Me.KftDataSet.kgs)
        Me.KfjTableAdapter.Fill(Me.KftDataSet.kfj)
        Me.KbjTableAdapter.Fill(Me.KftDataSet.kbj)
        Me.KjsTableAdapter.Fill(Me.KftDataSet.kjs)
        Me.KjlTableAdapter.Fill(Me.KftDataSet.kjl)
        Me.KgxTableAdapter.Fill(Me.KftDataSet.kgx)
        Me.KahTableAdapter.Fill(Me.KftDataSet.kah)
    End Sub

    Private Sub TimerA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerA.Tick
        ' tmsA is tested before it is incremented, so the switch to Fm_main happens on the 101st
        ' tick.
        If Me.tmsA = 100 Then
            Me.PictureBox1.Enabled = False
            Me.TimerA.Stop()
            Me.Visible = False
            Fm_main.Visible = True
        End If
        Me.tmsA += 1
    End Sub
    '====================================================================
    Public Function F_Datasource()
        ' Index order matches F_dbTb, so element i here is bound to element i there; index 13
        ' holds kbj again, as index 1 does. No return type is declared, so callers receive Object
        ' and index it late-bound.
        Dim tmp(13) As BindingSource
        tmp(0) = Me.KahBindingSource
        tmp(1) = Me.KbjBindingSource
        tmp(2) = Me.KfjBindingSource
        tmp(3) = Me.KgxBindingSource
        tmp(4) = Me.KgsBindingSource
        tmp(5) = Me.KgzBindingSource
        tmp(6) = Me.KhebBindingSource
        tmp(7) = Me.KhnBindingSource
        tmp(8) = Me.KhubBindingSource
        tmp(9) = Me.KjlBindingSource
        tmp(10) = Me.KjsBindingSource
        tmp(11) = Me.KjxBindingSource
        tmp(12) = Me.KshBindingSource
        tmp(13) = Me.KbjBindingSource
        Return tmp
    End Function
    Public Function F_dbTb()
        Dim tmp(13) As DataTable
        tmp(0) = Me.KftDataSet.kah
        tmp(1) = Me.KftDataSet.kbj
        tmp(2) = Me.KftDataSet.kfj
        tmp(3) = Me.KftDataSet.kgx
        tmp(4) = Me.KftDataSet.kgs
        tmp(5) = Me.KftDataSet.kgz
        tmp(6) = Me.KftDataSet.kheb
        tmp(7) = Me.KftDataSet.khn
        tmp(8) = Me.KftDataSet.khub
        tmp(9) = Me.KftDataSet.kjl
        tmp(10) = Me.KftDataSet.kjs
        tmp(11) = Me.KftDataSet.kjx
        tmp(12) = Me.KftDataSet.ksh
        tmp(13) = Me.KftDataSet.kbj
        Return tmp
    End Function

    Public Sub S_Mdbupdate()
        ' Validate commits the focused control's pending value and EndEdit pushes each source's
        ' current row into the dataset; without both, the last edit would be missing from
        ' UpdateAll.
        Me.Validate()
        For I = 0 To 13
            F_Datasource(I).EndEdit()
        Next
        Me.TableAdapterManager.UpdateAll(Me.KftDataSet)
    End Sub

    Public Sub S_upSoft()
        Dim strU As String = "kft"
        Dim urlA As String = My.Settings.UpdateServer & "/softupdate/sfvsion.htm"
        ' For a line such as "kft v8.50</p>", the first pattern matches the whole line and the
        ' second strips "</p>", leaving "kft v8.50".
        Dim MtoW As String() = New String() {strU & "\" & "s{1}.{2,}", "[<].{2,}"}
        Dim linestr As String = ""
        Dim Sversion As String = ""
        '
        Dim reMA As Match = Nothing
        Dim responseA As HttpWebResponse = Nothing
        Dim wresA As HttpWebRequest = Nothing
        Dim resultA As Stream = Nothing
        Dim readerA As StreamReader = Nothing
        '===================================================================
        Try
            '分析文本,获得升级所需信息
            wresA = WebRequest.Create(urlA)
            responseA = wresA.GetResponse()
            If responseA.StatusCode = HttpStatusCode.OK Then
                resultA = responseA.GetResponseStream()
            End If
            '
            readerA = New StreamReader(resultA)

            ' Each matching line overwrites Sversion, so the last match on the page wins.
            While readerA.Peek >= 0
                linestr = readerA.ReadLine()
                reMA = Regex.Match(Trim(linestr), MtoW(0))
                If reMA.Success Then
                    Sversion = Regex.Replace(reMA.Value, MtoW(1), "")
                End If
            End While
            readerA.Close()
            responseA.Close()
        Catch eA As Exception
        Finally
            ' Any network or read error is swallowed, which leaves Sversion empty.
            If responseA IsNot Nothing Then responseA.Close()
        End Try
        ' Continuing the example, IndexOf("v") is 4, so Mid starts at position 6 and yields
        ' "8.50".
        Sversion = Mid(Sversion, Sversion.IndexOf("v") + 2, Sversion.Length)
        ' In VB string comparison an empty string equals Nothing, so nothing is shown when no line
        ' matched.
        If Sversion <> Nothing Then
            ' Val reads the leading number: 8.50 minus 8.41 is positive, so the notice appears,
            ' while an equal or lower server version shows nothing.
            Dim Fvs As Single = Val(Sversion) - Val(SoftVersion)
            If Fvs > 0.0 Then
                MsgBox("大亨提醒:" & vbCrLf & vbCrLf & "    新版[v" & Sversion & "]已发布,请及时更新!" _
                & vbCrLf & vbCrLf & "    > 注册用户请从注册邮箱收取邮件;" _
                & vbCrLf & "    > 试用版可从官网直接下载。", MsgBoxStyle.Information, "新版可用...")
            End If
        End If
    End Sub

    Public Sub S_regSoft()
        Dim nowRG As String = ""
        Dim myReg As String = Fm_regs.T_rg1.Text
        Dim strU As String = "kft"
        Dim urlB As String = My.Settings.UpdateServer & "/softupdate/regblack.htm"
        ' MtoW is relative to LocalMachine for CreateSubKey; MtoR is the full path that GetValue
        ' and SetValue need.
        Dim MtoW As String = "software\microsoft\windows\CurrentVersion\" & strU & "\version"
        Dim MtoR As String = "HKEY_LOCAL_MACHINE\software\microsoft\windows\CurrentVersion\" & strU & "\version"
        '==========================================================================
        Dim R1, R2, R3 As String
        ' R1 needs fifteen or more digits, the letter l, two or more digits and a "<" tail. R2
        ' needs k, non-digits, eight or more digits and a tail. R3 cuts everything from the first
        ' "<" that has two characters after it.
        R1 = "\b\d{15,}[l]\d{2,}[<].{2,}"
        R2 = "\b[k]\D{1,}\d{8,}[<].{2,}"
        R3 = "[<].{2,}"
        Dim responseB As HttpWebResponse = Nothing
        Dim wresB As HttpWebRequest = Nothing
        Dim resultB As Stream = Nothing
        Dim readerB As StreamReader = Nothing
        Dim reMB As Match = Nothing
        Dim reMB2 As Match = Nothing
        '========================================================================
        Dim tmpRlt As Integer = 0
        Dim tmpKey As String = ""
        Try
            ' A missing or unreadable key leaves tmpKey as Nothing or empty.
            tmpKey = My.Computer.Registry.GetValue(MtoR, "novison", Nothing)
        Catch eX As Exception
        End Try
        ' A code already recorded locally skips the download entirely.
        If tmpKey = myReg Then         '在本地注册表找到了记录
            tmpRlt = 1
            GoTo MyGo
        End If
        '=========================================================================
        Try
            wresB = WebRequest.Create(urlB)
            responseB = wresB.GetResponse()
            If responseB.StatusCode = HttpStatusCode.OK Then
                resultB = responseB.GetResponseStream()
            End If
            readerB = New StreamReader(resultB)
            '
            While readerB.Peek >= 0
                nowRG = Trim(readerB.ReadLine())

                reMB = Regex.Match(nowRG, R1)
                reMB2 = Regex.Match(nowRG, R2)
                If reMB.Success Then
                    ' For example, "123456789012345l01</td>" matches R1 and is reduced to
                    ' "123456789012345l01" before the comparison.
                    If Trim(Regex.Replace(reMB.Value, R3, "")) = myReg Then
                        tmpRlt = 1
                        GoTo MyGo
                    End If
                End If
                If reMB2.Success Then
                    If Trim(Regex.Replace(reMB2.Value, R3, "")) = myReg Then
                        tmpRlt = 1
                        GoTo MyGo
                    End If
                End If
            End While

            readerB.Close()
            responseB.Close()
        Catch eB As Exception

        End Try
' A download or read failure reaches here with tmpRlt still 0, so nothing is disabled.
MyGo:
        If tmpRlt > 0 Then
            ' Once a code matches, the main form's timer, filter controls and toolbar are turned
            ' off.
            Fm_main.Timer2.Stop()
            Fm_main.Panel1.Enabled = False
            Fm_main.Btn_filter.Enabled = False
            Fm_main.Tabfit.Enabled = False
            Fm_main.ToolStrip1.Enabled = False
            Try
                ' CreateSubKey makes sure the key exists before SetValue writes the code, so the
                ' next call matches locally. Any failure here is swallowed and also skips the
                ' message.
                My.Computer.Registry.LocalMachine.CreateSubKey(MtoW)
                My.Computer.Registry.SetValue(MtoR, "novison", myReg)

                KFUN.S_MsgA("此机器的注册码已经注销," & vbCrLf & "如需注册,可与作者联系!")
            Catch eD As Exception
            End Try
        End If
    End Sub

End Class
