''' <summary>
''' Lets the user view and change two saved settings, the default folder path and the default lot.
''' Loading shows the current values and clears the entry boxes. The folder dialog fills the path
''' entry box, and saving copies only non-empty entries into the settings, saves them and closes the
''' form.
''' </summary>
Public Class Fm_sets
    Dim DefaultSet As My.MySettings = My.MySettings.Default
    Private Sub Fm_sets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)


        ' Comparing a string with Nothing is also true when it is empty, so an empty stored path
        ' shows the startup folder.
        If DefaultSet.FilePath = Nothing Then
            Me.Tbx_cudir.Text = Application.StartupPath
        Else
            Me.Tbx_cudir.Text = DefaultSet.FilePath
        End If

        Me.Tbx_currLot.Text = DefaultSet.DefaultLot
        Me.Cmb_DefaultLot.Text = Nothing
        Me.Tbx_rset.Text = ""
    End Sub

    Private Sub Btn_fd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_fd.Click
        Dim SetFileDialog As New FolderBrowserDialog()
        SetFileDialog.Description = "选择处理算号文件的默认位置..."
        SetFileDialog.SelectedPath = DefaultSet.FilePath
        If SetFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Nothing is stored until the settings are saved.
            Me.Tbx_rset.Text = SetFileDialog.SelectedPath

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        S_saveSet()
    End Sub

    Private Sub S_saveSet()
        ' A blank entry keeps the stored value.
        If Me.Tbx_rset.Text <> Nothing Then
            DefaultSet.FilePath = Me.Tbx_rset.Text
        End If
        If Me.Cmb_DefaultLot.Text <> Nothing Then
            DefaultSet.DefaultLot = Me.Cmb_DefaultLot.Text
        End If
        DefaultSet.Save()
        Me.Close()
    End Sub
End Class
