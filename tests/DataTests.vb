Imports zenbevex.My.MyProject
<Collection("forms")>
Public Class DataTests
    <Fact>
    Public Sub UpdateAllSavesNewAndChangedDraws()
        ' Starts from a fresh copy of kft.mdb, whose kah table the next assert expects to be
        ' empty.
        S_freshDb()
        Dim st As zenbevex.Fm_start = Forms.Fm_start
        st.KahTableAdapter.Fill(st.KftDataSet.kah)
        Assert.Equal(0, st.KftDataSet.kah.Rows.Count)
        st.KftDataSet.kah.Rows.Add("20261201002", "456")
        st.KftDataSet.kah.Rows.Add("20261201001", "123")
        st.S_Mdbupdate()
        ' Find works on the table's primary key, 期号. Editing a saved row checks that the second
        ' update writes changes, not only inserts.
        st.KftDataSet.kah.Rows.Find("20261201001")("开奖号") = "111"
        st.S_Mdbupdate()
        ' Reloading from the file proves both updates reached it.
        st.KahTableAdapter.Fill(st.KftDataSet.kah)
        Assert.Equal(2, st.KftDataSet.kah.Rows.Count)
        Assert.Equal("20261201001", st.KftDataSet.kah.Rows(0)("期号"))
        Assert.Equal("111", st.KftDataSet.kah.Rows(0)("开奖号"))
    End Sub

    <Fact>
    Public Sub UpSoftTellsOfANewerVersionOnly()
        ' v8.50 is newer than the v8.41 that StartTests expects in the title, so exactly one
        ' 新版可用... box is expected; serving v8.41 must show none.
        S_serve("softupdate/sfvsion.htm", "<p>" & vbLf & "kft v8.50</p>")
        Assert.Equal({"新版可用..."}, F_boxes(Sub() Forms.Fm_start.S_upSoft()))
        S_serve("softupdate/sfvsion.htm", "<p>" & vbLf & "kft v8.41</p>")
        Assert.Empty(F_boxes(Sub() Forms.Fm_start.S_upSoft()))
    End Sub
End Class

<Collection("forms")>
Public Class StartTests
    <Fact>
    Public Sub StartFillsTheTablesAndShowsTheMainWindow()
        S_freshDb()
        Dim st As zenbevex.Fm_start = Forms.Fm_start
        st.KftDataSet.kjs.Rows.Add("20261201001", "124")
        st.S_Mdbupdate()
        ' The row is cleared only in memory, so finding one row after start shows that start
        ' reloads kjs from the file.
        st.KftDataSet.kjs.Clear()
        S_serve("softupdate/sfvsion.htm", "kft v8.41</p>")
        st.Show()
        Dim t As Date = Now.AddSeconds(20)
        ' Pumps events until the start window hides, giving up after 20 seconds.
        While st.Visible And Now < t
            Application.DoEvents()
        End While
        Assert.False(st.Visible)
        Assert.True(Forms.Fm_main.Visible)
        Assert.Equal("大亨快三高级算号器 v8.41", Forms.Fm_main.Text)
        Assert.Equal(1, st.KftDataSet.kjs.Rows.Count)
    End Sub
End Class
