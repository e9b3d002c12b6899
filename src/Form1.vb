' Edits a photo album of three photos per page and previews it through a local report that takes
' six cover texts. Each photo is a row with three text columns and an image column, shown in the
' grid DGV1. The page box drives the editing: changing it loads that page's three rows into nine
' text boxes and three picture boxes, and the slots' change, drop and menu handlers write back
' into the rows of the page it names. Albums are saved as a .kmf dataset XML with schema plus an
' .ini of the six cover lines, which Form2 can also supply. A drive and folder tree lists .jpg
' thumbnails, and double-clicking one fills the next empty slot.
Imports Microsoft.Reporting.WinForms

Public Class Form1

    ''' <summary>
    ''' Shared handle to the running form, set in Form1_Load, so other forms can reach the
    ''' TextBox*Text properties below.
    ''' </summary>
    Public Shared Property Form1Instance() As Form1
        Get
            Return m_Form1Instance
        End Get
        Set(ByVal value As Form1)
            m_Form1Instance = value
        End Set
    End Property
    Private Shared m_Form1Instance As Form1

    ''' <summary>
    ''' TextBox1Text to TextBox6Text expose the six cover text boxes to other forms. These are the
    ''' same boxes saved to the .ini and passed as report parameters.
    ''' </summary>
    Public Property TextBox1Text() As String
        Get
            Return Me.TextBox1.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox1.Text = value
        End Set
    End Property

    Public Property TextBox2Text() As String
        Get
            Return Me.TextBox2.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox2.Text = value
        End Set
    End Property

    Public Property TextBox3Text() As String
        Get
            Return Me.TextBox3.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox3.Text = value
        End Set
    End Property

    Public Property TextBox4Text() As String
        Get
            Return Me.TextBox4.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox4.Text = value
        End Set
    End Property

    Public Property TextBox5Text() As String
        Get
            Return Me.TextBox5.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox5.Text = value
        End Set
    End Property

    Public Property TextBox6Text() As String
        Get
            Return Me.TextBox6.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox6.Text = value
        End Set
    End Property


    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' form2op is set when Form2 is opened and cleared once its OK text has been copied, so a
        ' later activation keeps the cover text read from an opened .ini.
        If form2op = True Then
            ' Unless OKText equals "OK", form2op stays True and the copy is tried again on every
            ' later activation.
            If Form2.Form2Instance.OKText = "OK" Then
                Dim 一ページ目 As String = Form2.Form2Instance.TextBox1Text
                Dim 二ページ目 As String = Form2.Form2Instance.TextBox2Text
                Dim 三ページ目 As String = Form2.Form2Instance.TextBox3Text
                Dim 四ページ目 As String = Form2.Form2Instance.TextBox4Text
                Dim 五ページ目 As String = Form2.Form2Instance.TextBox5Text
                Dim 表紙 As String = Form2.Form2Instance.TextBox6Text
                ' Values one to five go to TextBox1 to TextBox5 and the sixth to TextBox6, the
                ' same order as the lines of the .ini.
                Me.TextBox1.Text = 一ページ目
                Me.TextBox2.Text = 二ページ目
                Me.TextBox3.Text = 三ページ目
                Me.TextBox4.Text = 四ページ目
                Me.TextBox5.Text = 五ページ目
                Me.TextBox6.Text = 表紙
                form2op = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' True while the album has no edits since load, open or save. Most slot handlers and tuika set
    ''' it False, and 新規作成 prompts to save only when it is False.
    ''' </summary>
    Dim sinki As Boolean '新規からの呼び出しを判別するため
    Dim fName As String 'ファイル名
    Dim ffull As String
    Dim fpath As String
    ''' <summary>
    ''' kmfName and iniName come from the same folder and base name, so an album is a .kmf and .ini
    ''' pair side by side. 上書き保存 writes to whatever they last held.
    ''' </summary>
    Dim kmfName As String 'kmfファイル名　
    Dim iniName As String 'iniファイル名
    Dim fNameon As Boolean 'ファイル名があるかどうか
    Dim form2op As Boolean
    ''' <summary>
    ''' Folder whose .jpg files TreeView1_Click lists; TreeView1_AfterSelect sets it.
    ''' </summary>
    Public nodepath As String

    Dim d As Boolean = True
    Dim m As Boolean = True
    Dim m_path As String
    ''' <summary>
    ''' Shared converter used by ByteArrayToImage to turn image-column bytes into an Image.
    ''' </summary>
    Private Shared imgconv As New System.Drawing.ImageConverter

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        form2op = False 'テキスト反映するか否かどうか
        ' The table is filled before ShowPageCount and tuika, so tuika only tops the existing rows
        ' up to whole pages.
        Me.ｱﾙﾊﾞﾑ用TableAdapter.Fill(Me.DataSet1.ｱﾙﾊﾞﾑ用)
        'ページ数の表示
        ShowPageCount()
        '写真枠にドラッグできるようにする。
        PB1.AllowDrop = True
        PB2.AllowDrop = True
        PB3.AllowDrop = True
        '初めに行を設定する。
        tuika()


        fNameon = False
        ' Set after tuika, which clears sinki, so a fresh album counts as unchanged.
        sinki = True

        Form1Instance = Me ' 他のフォーム処理で利用する

        ' ドライブの一覧をTreeViewに反映
        Dim drives() As String = System.IO.Directory.GetLogicalDrives()
        Dim drive As String
        ' Each drive node's key and text are the drive root, and the key is what
        ' TreeView1_AfterSelect opens as a directory.
        For i As Integer = 0 To drives.Length - 1
            drive = drives(i)
            TreeView1.Nodes.Add(drive, drive)
        Next

        '逆順にする
        For number As Integer = 0 To 0 Step -1
            ' The loop runs once, with number 0. Selecting the first drive node raises
            ' AfterSelect, which lists its folders and fills the thumbnail list.
            TreeView1.SelectedNode = TreeView1.Nodes.Item(number)
        Next

        'ページのリフレッシュ
        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' The page count is Round((rows + 1) / 3), which equals rows / 3 rounded up. For example, 4
    ''' rows gives Round(1.67) = 2, 3 rows gives Round(1.33) = 1, and an empty table gives 0.
    ''' </summary>
    Private Sub ShowPageCount()
        'ページ数の取得
        Dim gyous As String = DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count
        Dim no2 As String = Math.Round((gyous + 1) / 3, 0)
        Label5.Text = "/" & no2 & "ページ"

    End Sub

    ''' <summary>
    ''' Appends rows until the table holds whole pages of three, or one more whole page if it
    ''' already does. Each new row's first column is its 1-based number padded to five digits. With
    ''' 4 rows: gyou = 5, no = Round(6/3) = 2, m = 6 - 5 = 1, so the loop adds 00005 and 00006. With
    ''' 3 rows: gyou = 4, no = 2, m = 2, so it adds 00004 to 00006.
    ''' </summary>
    Private Sub tuika()

        '行を増やす。3行(3枚)ずつ。４枚になる場合は行を増やす。
        '行数計算
        Dim gyou As String = DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count + 1
        Dim no As String = Math.Round((gyou + 1) / 3, 0)
        'No表示
        Dim m As Integer = no * 3 - gyou
        ' Label5 shows the page count the table will have after the loop.
        Label5.Text = "/" & no & "ページ"


        '全く空データにこれを行うため3行行を増やす。
        While m >= 0
            ' Pads by the digit count minus one, so "7" gets four zeros to become "00007" and "12"
            ' gets three; five or more digits get none.
            Select Case gyou.ToString.Count() - 1
                Case 0
                    gyou = "0000" & gyou
                Case 1
                    gyou = "000" & gyou
                Case 2
                    gyou = "00" & gyou
                Case 3
                    gyou = "0" & gyou
            End Select
            DataSet1.ｱﾙﾊﾞﾑ用.Rows.Add(gyou)

            m = m - 1
            ' Adding 1 to the padded string converts it to a number, so the next pass pads the
            ' plain number again.
            gyou = gyou + 1
        End While
        ' tuika counts as an edit, which is why Form1_Load and 開く set sinki back to True
        ' afterwards.
        sinki = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tuika()

    End Sub


    ''' <summary>
    ''' Steps back one page, never below page 1; the page change then reloads the slots.
    ''' </summary>
    Private Sub mae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mae.Click

        Dim no As Integer = page.Text
        If no > 1 Then
            'dgv1のページから一つ減じてデータテキストに表示
            page.Text = no - 1
        Else
            page.Text = "1"
        End If
    End Sub

    Private Sub mae2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mae2.Click
        page.Text = "1"
    End Sub

    ''' <summary>
    ''' Moves to the next page only while a later one exists; on the last page, page is left
    ''' unchanged.
    ''' </summary>
    Private Sub tugino()
        '行数計算　ページ数を計算し受け渡す。　　gyou/3にして小数点以下を切り上げた整数にして返す。=no
        Dim gyou As Integer
        Dim no As Integer
        '行数とページ数の計算
        gyou = DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count + 1
        ' Same ceiling as ShowPageCount: 5 rows gives Round(2) = 2 pages.
        no = Math.Round(gyou / 3, 0)

        Dim n As Integer = page.Text
        If no > n Then
            'dgv1の次のページにしてデータテキストに表示
            n = n + 1
            page.Text = n
        End If

    End Sub
    Private Sub tugi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tugi.Click
        tugino()

    End Sub

    ''' <summary>
    ''' Jumps to the last page, using the same count as tugino.
    ''' </summary>
    Private Sub tugi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tugi2.Click
        '行数計算　ページ数を計算し受け渡す。　　gyou/3にして小数点以下を切り上げた整数にして返す。=no
        Dim gyou As Integer
        Dim no As Integer
        '行数とページ数の計算
        gyou = DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count + 1
        no = Math.Round(gyou / 3, 0)

        page.Text = no

    End Sub

    ' Mono's DataGridViewImageCell cannot format an empty photo (DBNull), so it is shown as no image.
    Private Sub DGV1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV1.CellFormatting
        If e.Value Is DBNull.Value AndAlso e.ColumnIndex = 4 Then
            e.Value = Nothing
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>
    ''' Decodes image-file bytes with the shared ImageConverter; page_TextChanged uses it for the
    ''' photo column.
    ''' </summary>
    Public Shared Function ByteArrayToImage(b As Byte()) As System.Drawing.Image
        Return DirectCast(imgconv.ConvertFrom(b), System.Drawing.Image)
    End Function

    Private Sub page_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles page.TextChanged

        ' Page n shows rows n*3-3 to n*3-1, so page 2 shows rows 3, 4 and 5.
        If Not IsNumeric(page.Text) Then
            Exit Sub
        End If
        Dim n As Integer = page.Text
        ' Only a page within the rows is loaded (with fewer than three rows, none). Otherwise, as
        ' while the page box is retyped, the slots keep what they show.
        If n >= 1 AndAlso n * 3 <= DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count Then
            ' Each text box whose text changes raises its own handler. That handler writes the
            ' same value back to the row it was read from and sets sinki to False.
            TB1.Text = DGV1.Item(1, n * 3 - 3).Value.ToString()
            TB12.Text = DGV1.Item(1, n * 3 - 2).Value.ToString()
            TB13.Text = DGV1.Item(1, n * 3 - 1).Value.ToString()
            TB2.Text = DGV1.Item(2, n * 3 - 3).Value.ToString()
            TB22.Text = DGV1.Item(2, n * 3 - 2).Value.ToString()
            TB23.Text = DGV1.Item(2, n * 3 - 1).Value.ToString()
            TB3.Text = DGV1.Item(3, n * 3 - 3).Value.ToString()
            TB32.Text = DGV1.Item(3, n * 3 - 2).Value.ToString()
            TB33.Text = DGV1.Item(3, n * 3 - 1).Value.ToString()


            ' Slots are emptied first, so a row with no photo shows none rather than the previous
            ' page's picture.
            PB1.Image = Nothing
            PB2.Image = Nothing
            PB3.Image = Nothing

            ' A DBNull photo converts to an empty string, so only a filled image cell is decoded.
            If DGV1.Item(4, n * 3 - 3).Value.ToString = "" Then
            Else
                PB1.Image = ByteArrayToImage(DGV1.Item(4, n * 3 - 3).Value)

            End If

            If DGV1.Item(4, n * 3 - 2).Value.ToString = "" Then
            Else
                PB2.Image = ByteArrayToImage(DGV1.Item(4, n * 3 - 2).Value)

            End If

            If DGV1.Item(4, n * 3 - 1).Value.ToString = "" Then
            Else
                PB3.Image = ByteArrayToImage(DGV1.Item(4, n * 3 - 1).Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decodes image bytes with Image.FromStream over a MemoryStream that wraps the array.
    ''' </summary>
    Public Shared Function BLOB2Image(ByVal bytSrc() As Byte) As System.Drawing.Image
        Using ms As New System.IO.MemoryStream(bytSrc)
            Return System.Drawing.Image.FromStream(ms)
        End Using
    End Function


    ''' <summary>
    ''' Each of the nine slot boxes writes to one cell of the page shown. TB1, TB2 and TB3 write
    ''' columns 1, 2 and 3 of row n*3-3; TB12, TB22 and TB32 write row n*3-2; TB13, TB23 and TB33
    ''' write row n*3-1. On page 2, for example, TB12 writes row 4.
    ''' </summary>
    Private Sub TB1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB1.TextChanged
        Dim n As Integer = page.Text
        DGV1.Item(1, n * 3 - 3).Value = TB1.Text
        sinki = False
    End Sub

    Private Sub TB12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB12.TextChanged

        Dim n As Integer = page.Text
        DGV1.Item(1, n * 3 - 2).Value = TB12.Text
        sinki = False
    End Sub

    Private Sub TB13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB13.TextChanged
        Dim n As Integer = page.Text
        DGV1.Item(1, n * 3 - 1).Value = TB13.Text
        sinki = False
    End Sub

    Private Sub TB2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB2.TextChanged

        Dim n As Integer = page.Text
        DGV1.Item(2, n * 3 - 3).Value = TB2.Text
        sinki = False

    End Sub

    Private Sub TB22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB22.TextChanged

        Dim n As Integer = page.Text
        DGV1.Item(2, n * 3 - 2).Value = TB22.Text
        sinki = False
    End Sub

    Private Sub TB23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB23.TextChanged
        Dim n As Integer = page.Text
        DGV1.Item(2, n * 3 - 1).Value = TB23.Text
        sinki = False

    End Sub

    Private Sub TB3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB3.TextChanged
        Dim n As Integer = page.Text
        DGV1.Item(3, n * 3 - 3).Value = TB3.Text
        sinki = False
    End Sub

    Private Sub TB32_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB32.TextChanged
        Dim n As Integer = page.Text
        DGV1.Item(3, n * 3 - 2).Value = TB32.Text
        sinki = False
    End Sub

    Private Sub TB33_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB33.TextChanged
        Dim n As Integer = page.Text
        DGV1.Item(3, n * 3 - 1).Value = TB33.Text
        sinki = False
    End Sub

    ''' <summary>
    ''' Offers a copy only when files are dragged. For any other data the effect stays None and no
    ''' drop follows.
    ''' </summary>
    Private Sub PB1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PB1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
        sinki = False
    End Sub

    Private Sub PB1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PB1.DragDrop
        Dim dropFile As String
        ' Only the first dropped file is used.
        dropFile = e.Data.GetData(DataFormats.FileDrop)(0)
        Try
            ' If the file does not load as an image, the message appears and both the slot and the
            ' row are left unchanged.
            PB1.Image = Image.FromFile(dropFile)
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません。")
            Exit Sub
        End Try
        Dim n As Integer = page.Text
        DGV1.Item(4, n * 3 - 3).Value = PB1.Image

    End Sub

    Private Sub PB2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PB2.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub PB2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PB2.DragDrop
        Dim dropFile As String
        dropFile = e.Data.GetData(DataFormats.FileDrop)(0)
        Try
            PB2.Image = Image.FromFile(dropFile)
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません。")
            Exit Sub
        End Try
        Dim n As Integer = page.Text
        DGV1.Item(4, n * 3 - 2).Value = PB2.Image
        sinki = False
    End Sub

    Private Sub PB3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PB3.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub PB3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PB3.DragDrop
        Dim dropFile As String
        dropFile = e.Data.GetData(DataFormats.FileDrop)(0)
        Try
            PB3.Image = Image.FromFile(dropFile)
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません。")
            Exit Sub
        End Try
        Dim n As Integer = page.Text
        DGV1.Item(4, n * 3 - 1).Value = PB3.Image
        sinki = False
    End Sub



    ''' <summary>
    ''' Empties the album to one blank page of three rows and clears the nine slots, the three
    ''' pictures and the six cover texts.
    ''' </summary>
    Sub ClearAlbum()
        'dgv1の初期化
        DGV1.SelectAll()
        For Each r As DataGridViewRow In DGV1.SelectedRows
            If Not r.IsNewRow Then
                DGV1.Rows.Remove(r)
            End If
        Next r
        DGV1.ClearSelection()
        ' The table is emptied too: under Mono SelectAll selects no rows, and Remove leaves the
        ' table's rows in place.
        DataSet1.ｱﾙﾊﾞﾑ用.Clear()

        '行を増やす。
        tuika()
        ' Back to page 1, as the slots below write into the rows of the page shown.
        page.Text = "1"
        '物件初期化
        TB1.Text = ""
        TB12.Text = ""
        TB13.Text = ""
        TB2.Text = ""
        TB22.Text = ""
        TB23.Text = ""
        TB3.Text = ""
        TB32.Text = ""
        TB33.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        PB1.Image = Nothing
        PB2.Image = Nothing
        PB3.Image = Nothing

    End Sub

    ''' <summary>
    ''' Loads the .kmf and .ini that share the chosen file's folder and base name, whatever
    ''' extension was picked.
    ''' </summary>
    Private Sub 開くOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くOToolStripMenuItem.Click
        Dim res As DialogResult
        res = OFD.ShowDialog()
        If res = Windows.Forms.DialogResult.OK Then

            ffull = OFD.FileName
            fName = IO.Path.GetFileNameWithoutExtension(OFD.FileName)
            fpath = IO.Path.GetDirectoryName(OFD.FileName)
            fNameon = True

            kmfName = fpath & "\" & fName & ".kmf"
            iniName = fpath & "\" & fName & ".ini"

            ' Clear removes all rows but keeps the tables, so ReadXml loads the file's rows into
            ' them.
            DataSet1.Clear()

            'kmfファイルを展開
            DataSet1.ReadXml(kmfName, XmlReadMode.ReadSchema)
            上書き保存SToolStripMenuItem.Enabled = True
            'ページ数表示
            ShowPageCount()

            'ページとして1を設定
            page.Text = "1.1"
            ' Passing through "1.1" first makes this a real change even when page already reads
            ' "1", so page 1 is reloaded from the opened rows. tuika then adds rows, a whole extra
            ' page if the file held whole pages.
            page.Text = "1"

            '3行追加
            tuika()

            'iniファイルを設定する。
            Dim srh As New System.IO.StreamReader(
            iniName, System.Text.Encoding.GetEncoding(932))

            'テキストボックスにデータをコピーする　
            TextBox1.Text = srh.ReadLine()
            ' The lines are read in the order hyousihozon writes them, using code page 932.
            ' ReadLine gives Nothing past the end of the file, which leaves any remaining boxes
            ' empty.
            TextBox2.Text = srh.ReadLine()
            TextBox3.Text = srh.ReadLine()
            TextBox4.Text = srh.ReadLine()
            TextBox5.Text = srh.ReadLine()
            TextBox6.Text = srh.ReadLine()
            srh.Close()
            ' Marks the just-opened album as unchanged, undoing the edits that the reload and
            ' tuika recorded.
            sinki = True
        End If
    End Sub

    Sub hozon1()
        DataSet1 = DGV1.DataSource

    End Sub

    ''' <summary>
    ''' Saves through the Save As dialog, and returns False when it was cancelled.
    ''' </summary>
    Function hozon() As Boolean


        Dim res As DialogResult = SFD.ShowDialog()

        If res = Windows.Forms.DialogResult.OK Then
            'ファイル名
            fName = IO.Path.GetFileNameWithoutExtension(SFD.FileName)
            fpath = IO.Path.GetDirectoryName(SFD.FileName)
            kmfName = fpath & "\" & fName & ".kmf"
            iniName = fpath & "\" & fName & ".ini"

            ' WriteSchema stores the table's schema with its rows, which the ReadSchema read in 開く
            ' expects.
            DataSet1.WriteXml(kmfName, System.Data.XmlWriteMode.WriteSchema)

            '表示事項をiniファイルへ
            hyousihozon()
            上書き保存SToolStripMenuItem.Enabled = True
            ' Marks the album as saved for the next 新規作成.
            sinki = True

        End If
        Return res = Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' Overwrites the .ini with the six cover texts joined by line breaks, with no trailing break,
    ''' in code page 932. A text holding its own line break would shift the later lines when 開く
    ''' reads six lines back.
    ''' </summary>
    Sub hyousihozon()
        ''表示事項のファイル作成
        Dim sw As New System.IO.StreamWriter(
       iniName, False, System.Text.Encoding.GetEncoding(932))
        sw.Write(TextBox1.Text _
       & vbNewLine & TextBox2.Text _
       & vbNewLine & TextBox3.Text _
       & vbNewLine & TextBox4.Text _
       & vbNewLine & TextBox5.Text _
       & vbNewLine & TextBox6.Text)
        sw.Close()

    End Sub

    ''' <summary>
    ''' The message appears only when hozon reports a save, not when the dialog was cancelled.
    ''' </summary>
    Private Sub 名前を付けて保存AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 名前を付けて保存AToolStripMenuItem.Click
        If hozon() Then
            MessageBox.Show("保存完了しました。")
        End If
    End Sub

    ''' <summary>
    ''' Writes back to the kmfName and iniName last set by 開く or 名前を付けて保存. Those two enable this
    ''' item and 新規作成 disables it.
    ''' </summary>
    Private Sub 上書き保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上書き保存SToolStripMenuItem.Click
        DataSet1.WriteXml(kmfName, System.Data.XmlWriteMode.WriteSchema)
        '表示事項をiniファイルへ
        hyousihozon()
        sinki = True
    End Sub

    Private Sub 新規作成NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新規作成NToolStripMenuItem.Click
        Dim res As DialogResult
        ' With sinki True there are no edits to lose, so the album is cleared without asking.
        If sinki = True Then
        Else
            ' Yes saves, No goes on without saving, and Cancel (or a cancelled Save As) keeps the
            ' album. fNameon is True only after a file was opened, so only then are the known .kmf
            ' and .ini overwritten.
            If fNameon Then
                res = MessageBox.Show("編集中のファイルを保存しますか？", "",
                    MessageBoxButtons.YesNoCancel)
                If res = Windows.Forms.DialogResult.Yes Then
                    DataSet1.WriteXml(kmfName, System.Data.XmlWriteMode.WriteSchema)
                    hyousihozon()
                End If
            Else
                res = MessageBox.Show("編集中のファイルを保存しますか？", "",
                    MessageBoxButtons.YesNoCancel)
                If res = Windows.Forms.DialogResult.Yes AndAlso Not hozon() Then
                    res = Windows.Forms.DialogResult.Cancel
                End If
            End If
            If res = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        ClearAlbum()
        fNameon = False
        ' The new album has no file, so 上書き保存 waits for the next open or Save As.
        上書き保存SToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the report viewer over the form and passes the six cover texts as Report_Parameter_0
    ''' to Report_Parameter_5. These names have to match the parameters defined in the viewer's
    ''' local report.
    ''' </summary>
    Private Sub 印刷プレビューVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷プレビューVToolStripMenuItem.Click

        '　印刷プレビューしたときにレポートビューアを設定する場合に使用
        印刷プレビューVToolStripMenuItem.Enabled = False
        ReportViewer1.Visible = True
        ReportViewer1.Dock = DockStyle.Fill

        ' レポートビューアデータ処理　パラメータの設定
        Dim parameters As New List(Of ReportParameter)()
        With parameters

            .Add(New ReportParameter("Report_Parameter_0", TextBox1.Text))
            .Add(New ReportParameter("Report_Parameter_1", TextBox2.Text))
            .Add(New ReportParameter("Report_Parameter_2", TextBox3.Text))
            .Add(New ReportParameter("Report_Parameter_3", TextBox4.Text))
            .Add(New ReportParameter("Report_Parameter_4", TextBox5.Text))
            .Add(New ReportParameter("Report_Parameter_5", TextBox6.Text))

        End With
        ' 定義したパラメーターをレポートにセット
        With Me.ReportViewer1
            .LocalReport.SetParameters(parameters)

            .RefreshReport()
        End With

        ReportViewer1.RefreshReport()

        印刷プレビューを閉じるToolStripMenuItem1.Enabled = True

    End Sub



    ''' <summary>
    ''' Hides the viewer and re-enables the preview item.
    ''' </summary>
    Private Sub 印刷プレビューを閉じるToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷プレビューを閉じるToolStripMenuItem1.Click
        印刷プレビューVToolStripMenuItem.Enabled = True
        ReportViewer1.Visible = False

    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub 表紙設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表紙設定ToolStripMenuItem.Click
        form2op = True
        Form2.Show()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' Nodeの配下にあるフォルダ一覧を取得
            Dim di As New System.IO.DirectoryInfo(e.Node.Name)

            ' Each selection adds the subfolders not yet listed as child nodes, each named by its
            ' full path.
            For Each findDir As System.IO.DirectoryInfo In di.GetDirectories
                If Not e.Node.Nodes.ContainsKey(findDir.FullName) Then
                    e.Node.Nodes.Add(findDir.FullName, findDir.Name)
                End If
            Next

            ' nodepath is the folder that TreeView1_Click scans for .jpg files.
            nodepath = System.IO.Path.GetFullPath(di.FullName)

        Catch err As Exception
            ' nodepath still follows the selection, so an unreadable folder lists no photos rather
            ' than the previous folder's.
            nodepath = e.Node.Name
        End Try

    End Sub

    ''' <summary>
    ''' Draws the image scaled to fit inside w by h, keeping its aspect ratio, centred on white. For
    ''' example, a 400x200 image in 100x80 gives r1 = 0.25, r2 = 0.4 and r = 0.25, so it is drawn
    ''' 100x50 at (0, 15). TreeView1_Click disposes the returned bitmap after adding it.
    ''' </summary>
    Public Function createThumbnail(ByVal image As Image, _
 ByVal w As Integer, ByVal h As Integer) As Image
        Dim bmp As New Bitmap(w, h)

        '背景を白で塗りつぶす
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.FillRectangle(Brushes.White, 0, 0, w, h)

        'サイズを変更
        Dim r1 As Double = w / image.Width
        Dim r2 As Double = h / image.Height
        Dim r As Double = Math.Min(r1, r2)
        Dim new_w As Integer = CType(image.Width * r, Integer)
        Dim new_h As Integer = CType(image.Height * r, Integer)

        'imageを真ん中に描画
        g.DrawImage(image, (w - new_w) \ 2, (h - new_h) \ 2, new_w, new_h)
        g.Dispose()
        Return bmp
    End Function

    ''' <summary>
    ''' Rebuilds the thumbnail list for nodepath on a click or a selection. The list and image list
    ''' are emptied first, so each item's image index equals its file's position in Files. Any
    ''' failure, such as an unreadable folder, ends the scan quietly and keeps the items added so
    ''' far.
    ''' </summary>
    Private Sub TreeView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.Click, TreeView1.AfterSelect

        Try
            ListView1.Clear()

            ImageList1.Images.Clear()

            '画像の数と保存されている場所

            ' nodepathのフォルダより画像を格納している配列を呼び出し
            Dim Files As String() = System.IO.Directory.GetFiles(nodepath, "*.jpg")

            '編集画面上のリスト表示の大きさ-----ここでサイズを調整してください------------
            Dim w, h As Integer

            w = 100
            h = 80

            'ポップアップ表示の大きさ設定
            ImageList1.ImageSize = New Size(w, h)

            'リストヴュー設定
            ListView1.LargeImageList = ImageList1
            ' Creating the list's handle first makes each Add copy the thumbnail at once (Mono
            ' otherwise copies it when drawing, after target has been disposed).
            Dim listHandle As IntPtr = ImageList1.Handle

            'ファイルの数だけループさせる
            Dim index As Integer
            For index = 0 To Files.Length - 1
                Dim source As Image = Bitmap.FromFile(Files(index))
                Dim target As Image = createThumbnail(source, w, h)
                ImageList1.Images.Add(target)
                ' The item text is the file's full path, which ListView1_DoubleClick loads.
                ListView1.Items.Add(Files(index), index)
                source.Dispose()
                target.Dispose()
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Puts the selected thumbnail's file into the first empty slot of the page shown, checking
    ''' rows n*3-3, n*3-2 and n*3-1 in that order.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

        Dim n As Integer = page.Text
        Dim filename As String

        'フルパス画像ファイル名を取得
        filename = ListView1.SelectedItems(0).Text
        If DGV1.Item(4, n * 3 - 3).Value.ToString = "" Then
            PB1.Image = Image.FromFile(filename)
            DGV1.Item(4, n * 3 - 3).Value = PB1.Image
        Else
            If DGV1.Item(4, n * 3 - 2).Value.ToString = "" Then
                PB2.Image = Image.FromFile(filename)
                DGV1.Item(4, n * 3 - 2).Value = PB2.Image
            Else
                If DGV1.Item(4, n * 3 - 1).Value.ToString = "" Then
                    PB3.Image = Image.FromFile(filename)
                    DGV1.Item(4, n * 3 - 1).Value = PB3.Image
                Else
                    ' All three slots are full. On the last page rows are appended first because
                    ' tugino only advances when a later page exists; its page change reloads the
                    ' slots, then the photo goes into the first empty slot from page n + 1 on.
                    If n * 3 >= DataSet1.ｱﾙﾊﾞﾑ用.Rows.Count Then
                        ' For example, on page 2 with 6 full rows, 6 >= 6, so tuika adds rows
                        ' 00007 to 00009. tugino sees Round(10/3) = 3 > 2 and moves to page 3, and
                        ' the repeat call fills its first slot.
                        tuika()
                    End If
                    tugino()
                    ListView1_DoubleClick(sender, e)

                End If
            End If
        End If
        sinki = False

    End Sub

    ''' <summary>
    ''' Returns the folder of the running assembly, where 内容C expects manual.htm.
    ''' </summary>
    Public Shared Function GetAppPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ''' <summary>
    ''' Opens manual.htm with Internet Explorer from the Program Files folder, minimized with focus;
    ''' Shell returns without waiting for it.
    ''' </summary>
    Private Sub 内容CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 内容CToolStripMenuItem.Click
        Dim filePath As String = GetAppPath() + "\manual.htm"
        Dim path As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles)
        Shell(path + "\Internet Explorer\iexplore.exe """ + filePath + """", vbMinimizedFocus)
    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears slot 1 of the page shown and its photo cell. TSM2 and TSM3 do the same for slots 2
    ''' and 3, and TSM4 clears all three.
    ''' </summary>
    Private Sub TSM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM1.Click

        PB1.Image = Nothing
        Dim n As Integer = page.Text
        DGV1.Item(4, n * 3 - 3).Value = PB1.Image
        sinki = False

    End Sub

    Private Sub TSM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM2.Click
        PB2.Image = Nothing
        Dim n As Integer = page.Text
        DGV1.Item(4, n * 3 - 2).Value = PB2.Image
        sinki = False
    End Sub

    Private Sub TSM3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM3.Click
        PB3.Image = Nothing
        Dim n As Integer = page.Text
        DGV1.Item(4, n * 3 - 1).Value = PB3.Image
        sinki = False
    End Sub

    Private Sub TSM4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM4.Click
        Dim n As Integer = page.Text
        PB1.Image = Nothing
        DGV1.Item(4, n * 3 - 3).Value = PB1.Image
        PB2.Image = Nothing
        DGV1.Item(4, n * 3 - 2).Value = PB2.Image
        PB3.Image = Nothing
        DGV1.Item(4, n * 3 - 1).Value = PB3.Image
        sinki = False
    End Sub

End Class
