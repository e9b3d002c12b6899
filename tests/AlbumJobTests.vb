Imports かんたん工事アルバムメーカー

''' <summary>The album jobs of the main window, driven through Form1's own handlers.</summary>
Public Class AlbumJobTests

    ''' <summary>
    ''' Builds a row in the column order PutRows expects: ID, No, タイトル, 文章, 写真. The title and text
    ''' come from the number, so Row("00004", "4") gives {"00004", "4", "題4", "文4", Nothing}. Later
    ''' asserts such as "題4" and "文4" rely on this.
    ''' </summary>
    Private Shared Function Row(ByVal id As String, ByVal no As String, Optional ByVal photo As Byte() = Nothing) As Object()
        Return {id, no, "題" & no, "文" & no, photo}
    End Function

    <Fact>
    Public Sub AddPageTopsTheRowsUpToTheNextMultipleOfThree()
        ' Five stored rows are not a whole page of three, so the form is expected to add one row
        ' and hold six.
        Dim form = Album.Start(Row("00001", "1"), Row("00002", "2"), Row("00003", "3"), Row("00004", "4"), Row("00005", "5"))
        Try
            Assert.Equal(6, form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count)
            ' Button1 adds one page of three rows: 6 + 3 = 9. The new IDs continue the five-digit
            ' count, so the last row gets "00009".
            form.Button1.PerformClick()
            Assert.Equal(9, form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count)
            Assert.Equal("00009", form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(8)("ID"))
            ' Label5 shows the page count after the slash: nine rows make three pages.
            Assert.Equal("/3ページ", form.Label5.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NavigationLoadsThePagesRowsAndStopsAtTheFirstAndLastPage()
        ' Four rows are topped up to six. Page 2 therefore holds the stored fourth row, which has
        ' a photo, followed by two added empty rows.
        Dim form = Album.Start(Row("00001", "1"), Row("00002", "2"), Row("00003", "3"), Row("00004", "4", Album.Photo(Color.Blue)))
        Try
            form.tugi.PerformClick()
            Assert.Equal("2", form.page.Text)
            ' On each page, slot 1 uses TB1 (No), TB2 (タイトル) and TB3 (文章). Here they must show the
            ' fourth row, at index (2 - 1) * 3 + 0 = 3.
            Assert.Equal({"4", "題4", "文4"}, {form.TB1.Text, form.TB2.Text, form.TB3.Text})
            Assert.NotNull(form.PB1.Image)
            ' The second slot is one of the added rows, which has no photo, so its picture box
            ' stays empty.
            Assert.Null(form.PB2.Image)
            ' Page 2 is the last page, so moving next must leave the page number unchanged.
            form.tugi.PerformClick()
            Assert.Equal("2", form.page.Text)
            form.mae.PerformClick()
            ' TB1, TB12 and TB13 are the No boxes of slots 1 to 3. Page 1 must show the first
            ' three rows again, and its first slot has no photo.
            Assert.Equal({"1", "2", "3"}, {form.TB1.Text, form.TB12.Text, form.TB13.Text})
            Assert.Null(form.PB1.Image)
            ' Page 1 is the first page, so moving back must leave the page number unchanged.
            form.mae.PerformClick()
            Assert.Equal("1", form.page.Text)
            ' With only two pages, tugi2 and mae2 reach the same pages as tugi and mae. This test
            ' does not tell whether they step one page or jump to an end.
            form.tugi2.PerformClick()
            Assert.Equal("2", form.page.Text)
            form.mae2.PerformClick()
            Assert.Equal("1", form.page.Text)
            ' Typing a page number must load that page directly, without the navigation buttons.
            form.page.Text = "2"
            Assert.Equal("題4", form.TB2.Text)
            ' While the page box is retyped, or holds a page past the last, the slots stay as they are.
            form.page.Text = ""
            ' Neither the empty string nor page 3 of two pages may load anything, so slot 2 must
            ' still hold page 2's title.
            form.page.Text = "3"
            Assert.Equal("題4", form.TB2.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SlotTextGoesIntoTheRowsOfThePageShown()
        Dim form = Album.Start(Row("00001", "1"), Row("00002", "2"), Row("00003", "3"), Row("00004", "4"))
        Try
            ' Page 2 shows rows 3 to 5 of the six. Each edit below must land in the row of its own
            ' slot.
            form.page.Text = "2"
            ' Slot 1's No box on page 2 maps to row (2 - 1) * 3 + 0 = 3.
            form.TB1.Text = "10"
            ' TB22 is slot 2's title box, so it maps to row 4. Likewise TB33 is slot 3's text box
            ' and maps to row 5.
            form.TB22.Text = "屋根"
            form.TB33.Text = "完了"
            Dim table = form.DataSet1.ｱﾙﾊﾞﾑ用
            Assert.Equal("10", table.Rows(3)("No"))
            Assert.Equal("屋根", table.Rows(4)("タイトル"))
            Assert.Equal("完了", table.Rows(5)("文章"))
            ' Rows of other pages must stay untouched.
            Assert.Equal("1", table.Rows(0)("No"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DroppedPhotoFileShowsInTheSlotAndGoesIntoTheRow()
        ' The photo is written to a fresh temporary folder, so the test cannot pick up files left
        ' by another test.
        Dim file = Album.PhotoFile(Album.NewFolder(), "drop.jpg", Color.Green)
        ' Even with an empty store, the form holds at least one page. The drop targets below
        ' therefore have rows behind them.
        Dim form = Album.Start()
        Try
            Dim drop As New DataObject(DataFormats.FileDrop, New String() {file})
            ' The DragEventArgs arguments are the data, key state, x, y, allowed effects and
            ' current effect. The effect starts at None, so only the handler can make it Copy.
            Dim enter As New DragEventArgs(drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            Album.Raise(form, "PB2_DragEnter", form.PB2, enter)
            Assert.Equal(DragDropEffects.Copy, enter.Effect)
            ' PB2 is slot 2 on page 1, so the photo's bytes must go into row 1.
            Album.Raise(form, "PB2_DragDrop", form.PB2, New DragEventArgs(drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
            Assert.NotNull(form.PB2.Image)
            Dim stored = DirectCast(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(1)("写真"), Byte())
            ' The centre pixel of the 40×30 picture is decoded from the stored bytes. JPEG is
            ' lossy, so it is compared with the tolerant comparer rather than exactly.
            Assert.Equal(Color.Green.ToArgb(), New Bitmap(New IO.MemoryStream(stored)).GetPixel(20, 15).ToArgb(), New ColourComparer())
            ' The drop must not touch the other slots' rows.
            Assert.IsType(Of DBNull)(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(0)("写真"))
            ' The drop is an edit, so 新規作成 asks first, and Cancel keeps the photo.
            Album.Answering(Sub() form.新規作成NToolStripMenuItem.PerformClick(), DialogResult.Cancel)
            Assert.NotNull(form.PB2.Image)

            ' A file that is not an image is refused with a message.
            Dim memo = IO.Path.Combine(Album.NewFolder(), "memo.txt")
            IO.File.WriteAllText(memo, "memo")
            Dim memoDrop As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {memo}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)
            ' The refused file must raise exactly one message, answered OK. The slot and row 0
            ' must stay empty.
            Album.Answering(Sub() Album.Raise(form, "PB1_DragDrop", form.PB1, memoDrop), DialogResult.OK)
            Assert.Null(form.PB1.Image)
            Assert.IsType(Of DBNull)(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(0)("写真"))

            Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "x"), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            ' A text drag offers no file list, so the enter handler must leave the effect at None
            ' and refuse the drop.
            Album.Raise(form, "PB1_DragEnter", form.PB1, text)
            Assert.Equal(DragDropEffects.None, text.Effect)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SelectingAFolderAddsItsSubfoldersAndListsItsPhotosAsThumbnails()
        Dim folder = Album.NewFolder()
        Album.PhotoFile(folder, "a.jpg", Color.Red)
        Album.PhotoFile(folder, "b.jpg", Color.Blue)
        ' c.jpg sits in a subfolder. It must show up only as a tree node, not among the listed
        ' photos.
        Album.PhotoFile(IO.Path.Combine(folder, "day1"), "c.jpg", Color.Gray)
        Dim form = Album.Start()
        Try
            ' The tree is walked from its root node, named "/", through each part of the temporary
            ' path.
            Dim node = Album.SelectFolder(form, folder)
            ' Only the direct subfolders of the selected folder become its child nodes.
            Assert.Equal({"day1"}, node.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            Assert.Equal(folder, form.nodepath)
            ' Each item's text is the photo's full path. The items are sorted because the test
            ' does not rely on their listed order.
            Dim items = form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t)
            ' Only files directly in the folder are listed, so day1's photo is absent.
            Assert.Equal({IO.Path.Combine(folder, "a.jpg"), IO.Path.Combine(folder, "b.jpg")}, items)
            Assert.Equal(2, form.ImageList1.Images.Count)
            ' Thumbnails come out at 100×80 even though the source photos are 40×30.
            Assert.Equal(New Size(100, 80), form.ImageList1.Images(0).Size)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DoubleClickedThumbnailFillsTheFirstEmptySlotThenTheNextPage()
        Dim folder = Album.NewFolder()
        Album.PhotoFile(folder, "a.jpg", Color.Red)
        Dim form = Album.Start()
        Try
            Album.SelectFolder(form, folder)
            form.ListView1.Items(0).Selected = True
            ' A double-click with an item selected puts its photo into the first empty slot of
            ' page 1. Raise passes the form and EventArgs.Empty as the handler's two arguments.
            Album.Raise(form, "ListView1_DoubleClick")
            ' Only one dialog may open here, answered Cancel, so the album stays as it is.
            Album.Answering(Sub() form.新規作成NToolStripMenuItem.PerformClick(), DialogResult.Cancel)
            ' The next two double-clicks fill slots 2 and 3, so all three rows of the only page
            ' get photos.
            For i = 2 To 3
                Album.Raise(form, "ListView1_DoubleClick")
            Next
            Assert.NotNull(form.PB3.Image)
            Assert.All(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Cast(Of DataRow)(), Sub(r) Assert.IsType(Of Byte())(r("写真")))
            ' The last page is now full, so a fourth photo must add a page. That gives 6 rows,
            ' shows page 2, and puts the photo into row 3 (slot 1 of page 2), leaving row 4 empty.
            Album.Raise(form, "ListView1_DoubleClick")
            Assert.Equal(6, form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count)
            Assert.Equal("2", form.page.Text)
            Assert.IsType(Of Byte())(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(3)("写真"))
            Assert.IsType(Of DBNull)(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(4)("写真"))
            Assert.NotNull(form.PB1.Image)

            ' From a full page that is not the last, the photo goes into the next empty slot, and no
            ' rows are added.
            form.mae.PerformClick()
            ' From full page 1, which is not the last, the photo must skip ahead to row 4, the
            ' next empty slot. The form then shows page 2, where row 4 is slot 2, and the row
            ' count stays at 6.
            Album.Raise(form, "ListView1_DoubleClick")
            Assert.Equal(6, form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count)
            Assert.Equal("2", form.page.Text)
            Assert.IsType(Of Byte())(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(4)("写真"))
            Assert.NotNull(form.PB2.Image)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ContextMenuClearsOneSlotsPhotoOrTheWholePages()
        Dim photo = Album.Photo(Color.Red)
        ' Three rows with photos make exactly one full page.
        Dim form = Album.Start(Row("00001", "1", photo), Row("00002", "2", photo), Row("00003", "3", photo))
        Try
            ' TSM2 clears only slot 2's photo, that is row 1, and leaves its text alone.
            form.TSM2.PerformClick()
            Assert.IsType(Of DBNull)(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(1)("写真"))
            ' Clearing a photo is an edit, so 新規作成 asks first, and Cancel keeps the album.
            Album.Answering(Sub() form.新規作成NToolStripMenuItem.PerformClick(), DialogResult.Cancel)
            ' Setting Text to the value it already holds raises no TextChanged. Passing through
            ' another value forces page 1 to be loaded again from the rows, so PB2 shows what row
            ' 1 now holds.
            form.page.Text = "1.1"
            form.page.Text = "1"
            Assert.Null(form.PB2.Image)
            Assert.IsType(Of Byte())(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(0)("写真"))
            ' TSM4 clears every photo on the shown page. The titles must survive, as the last
            ' assert checks.
            form.TSM4.PerformClick()
            Assert.Null(form.PB1.Image)
            Assert.Null(form.PB3.Image)
            Assert.All(form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Cast(Of DataRow)(), Sub(r) Assert.IsType(Of DBNull)(r("写真")))
            Assert.Equal("題1", form.DataSet1.ｱﾙﾊﾞﾑ用.Rows(0)("タイトル"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SaveAsOverwriteAndOpenWriteAndReadTheAlbumAndItsCoverLines()
        Dim photo = Album.Photo(Color.Blue)
        ' The album file goes into a fresh folder. Its cover lines are expected in a .ini file of
        ' the same name beside it.
        Dim kmf = IO.Path.Combine(Album.NewFolder(), "現場.kmf")
        Dim form = Album.Start(Row("00001", "1", photo), Row("00002", "2"), Row("00003", "3"), Row("00004", "4"))
        Try
            Dim covers = {"一ページ目の文字", "二", "三", "四", "五", "表紙の文字"}
            Dim boxes = {form.TextBox1, form.TextBox2, form.TextBox3, form.TextBox4, form.TextBox5, form.TextBox6}
            For i = 0 To 5
                boxes(i).Text = covers(i)
            Next
            form.SFD.FileName = kmf
            ' Two dialogs must open: the save file dialog, whose OK is given through its accept
            ' button, and one more dialog, also answered OK.
            Album.Answering(Sub() form.名前を付けて保存AToolStripMenuItem.PerformClick(), DialogResult.OK, DialogResult.OK)
            Dim ini = IO.Path.ChangeExtension(kmf, ".ini")
            ' The six cover lines must be written in order, joined by CRLF with no trailing line
            ' break, and read back with code page 932.
            Assert.Equal(String.Join(vbCrLf, covers), IO.File.ReadAllText(ini, Text.Encoding.GetEncoding(932)))
            ' After Save As the album has a file, so 上書き保存 becomes available.
            Assert.True(form.上書き保存SToolStripMenuItem.Enabled)

            form.TB2.Text = "上書き"
            ' No Answering is used here, so overwriting must open no dialog at all. A modal dialog
            ' would block the test.
            form.上書き保存SToolStripMenuItem.PerformClick()

            ' A second window, started on an emptied store, checks that everything it shows comes
            ' from the file and not from the store.
            Dim other = Album.Start()
            Try
                other.OFD.FileName = kmf
                Album.Answering(Sub() other.開くOToolStripMenuItem.PerformClick(), DialogResult.OK)
                Dim table = other.DataSet1.ｱﾙﾊﾞﾑ用
                ' The test expects nine rows after opening, although six were saved.
                Assert.Equal(9, table.Rows.Count)
                ' The photo bytes must come back exactly as stored.
                Assert.Equal(photo, table.Rows(0)("写真"))
                ' The overwrite must have saved the TB2 edit made after Save As.
                Assert.Equal("上書き", table.Rows(0)("タイトル"))
                Assert.Equal("文4", table.Rows(3)("文章"))
                Assert.Equal("上書き", other.TB2.Text)
                Assert.NotNull(other.PB1.Image)
                ' The cover lines must be read from the .ini into the opened window's TextBoxNText
                ' properties.
                Assert.Equal(covers, {other.TextBox1Text, other.TextBox2Text, other.TextBox3Text, other.TextBox4Text, other.TextBox5Text, other.TextBox6Text})

                ' 新規作成 after an edit, answered Yes, saves both files of the opened album, and
                ' 上書き保存 no longer points at them.
                other.TB1.Text = "新規前"
                other.TextBox1.Text = "新規前の表紙"
                ' A single Yes must save to the opened album's files without asking for a name.
                Album.Answering(Sub() other.新規作成NToolStripMenuItem.PerformClick(), DialogResult.Yes)
                Assert.StartsWith("新規前の表紙" & vbCrLf, IO.File.ReadAllText(ini, Text.Encoding.GetEncoding(932)))
                Dim saved As New DataSet1
                ' The saved .kmf is read back with DataSet1.ReadXml, which shows that it holds the
                ' data set as XML.
                saved.ReadXml(kmf)
                Assert.Equal("新規前", saved.ｱﾙﾊﾞﾑ用.Rows(0)("No"))
                Assert.False(other.上書き保存SToolStripMenuItem.Enabled)
            Finally
                other.Close()
            End Try
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewAsksToSaveThenLeavesAnEmptyAlbumOfOnePage()
        ' Four rows make two pages. Page 2's first slot is the fourth row, which has a photo.
        Dim form = Album.Start(Row("00001", "1", Album.Photo(Color.Red)), Row("00002", "2"), Row("00003", "3"), Row("00004", "4", Album.Photo(Color.Red)))
        Try
            form.page.Text = "2"
            form.TB1.Text = "編集"
            form.TextBox1.Text = "表紙"
            ' Cancel must abandon 新規作成 and keep the edit.
            Album.Answering(Sub() form.新規作成NToolStripMenuItem.PerformClick(), DialogResult.Cancel)
            Assert.Equal("編集", form.TB1.Text)
            ' Cancelled open and Save As dialogs save nothing, say nothing and leave the album edited.
            Album.Answering(Sub() form.開くOToolStripMenuItem.PerformClick(), DialogResult.Cancel)
            Album.Answering(Sub() form.名前を付けて保存AToolStripMenuItem.PerformClick(), DialogResult.Cancel)
            ' Yes asks to save. The album has no file yet, so a second dialog opens, and
            ' cancelling it must stop 新規作成 and keep the edit.
            Album.Answering(Sub() form.新規作成NToolStripMenuItem.PerformClick(), DialogResult.Yes, DialogResult.Cancel)
            Assert.Equal("編集", form.TB1.Text)
            ' No discards the edits. The album then starts afresh with one empty page of IDs 00001
            ' to 00003, and the grid shows those three rows.
            Album.Answering(Sub() form.新規作成NToolStripMenuItem.PerformClick(), DialogResult.No)
            Assert.Equal(3, form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count)
            Assert.Equal(3, form.DGV1.Rows.Count)
            Assert.Equal({"00001", "00002", "00003"}, form.DataSet1.ｱﾙﾊﾞﾑ用.Rows.Cast(Of DataRow)().Select(Function(r) r("ID")))
            Assert.Equal("1", form.page.Text)
            Assert.Equal("/1ページ", form.Label5.Text)
            Assert.Equal("", form.TB1.Text)
            ' The cover lines are cleared as well.
            Assert.Equal("", form.TextBox1Text)
            Assert.Null(form.PB1.Image)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Dim form = Album.Start()
        ' Closing a form shown modelessly disposes it, so IsDisposed shows that the window really
        ' closed.
        form.終了XToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    ''' <summary>JPEG colours come back close to, not exactly, the colour drawn.</summary>
    Private Class ColourComparer
        Implements IEqualityComparer(Of Integer)
        ''' <summary>
        ''' Two colours count as equal when each of red, green and blue differs by less than 16.
        ''' Alpha is ignored. For example, (0, 128, 0) matches (3, 121, 0) but not (0, 100, 0).
        ''' </summary>
        Public Overloads Function Equals(ByVal x As Integer, ByVal y As Integer) As Boolean Implements IEqualityComparer(Of Integer).Equals
            Dim a = Color.FromArgb(x), b = Color.FromArgb(y)
            Return Math.Abs(CInt(a.R) - b.R) < 16 AndAlso Math.Abs(CInt(a.G) - b.G) < 16 AndAlso Math.Abs(CInt(a.B) - b.B) < 16
        End Function
        Public Overloads Function GetHashCode(ByVal obj As Integer) As Integer Implements IEqualityComparer(Of Integer).GetHashCode
            ' A tolerant equality cannot give a hash that agrees with it, so every value gets the
            ' same hash.
            Return 0
        End Function
    End Class

End Class
