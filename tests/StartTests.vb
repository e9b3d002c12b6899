Imports かんたん工事アルバムメーカー

Public Class StartTests

    <Fact>
    Public Sub OpensWithTheStoresRowsToppedUpToWholePages()
        ' Four stored rows are expected to grow to six, which is two whole pages.
        Dim form = Album.Start({"00001", "1", "基礎", "掘削", Nothing}, {"00002", "2", "型枠", "組立", Nothing},
                               {"00003", "3", "配筋", "検査", Nothing}, {"00004", "4", "打設", "生コン", Nothing})
        Try
            Assert.Equal(6, form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count)
            ' The added rows continue the five-digit IDs, ending at "00006".
            Assert.Equal("00006", form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(5)("ID"))
            Assert.Equal("/2ページ", form.Label5.Text)
            ' The folder tree starts from a single root node named "/".
            Assert.Equal("/", form.TreeView1.Nodes(0).Text)
        Finally
            form.Close()
        End Try
    End Sub

End Class
