Imports かんたん工事アルバムメーカー
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Tests for the cover-line dialog, the about box and the print preview, each driven from a started
''' main window.
''' </summary>
Public Class CoverAboutReportTests

    <Fact>
    Public Sub CoverSettingsOkCopiesTheSixLinesAndCancelKeepsThem()
        Dim form = Album.Start()
        Try
            ' The click returns while the cover dialog is still open, so the dialog is shown
            ' modelessly. Its Load stores it in Form2Instance.
            form.表紙設定ToolStripMenuItem.PerformClick()
            Dim cover = Form2.Form2Instance
            Dim boxes = {cover.TextBox1, cover.TextBox2, cover.TextBox3, cover.TextBox4, cover.TextBox5, cover.TextBox6}
            For i = 0 To 5
                boxes(i).Text = "行" & i
            Next
            ' OK copies the six boxes into Form2's properties, marks OKText and closes. A closed
            ' modeless form is disposed.
            cover.OK_Button.PerformClick()
            Assert.True(cover.IsDisposed)
            ' Activation is raised directly, passing its one argument. That is the point at which
            ' the main window copies the cover lines from Form2.
            Album.Raise(form, "OnActivated", EventArgs.Empty)
            Assert.Equal({"行0", "行1", "行2", "行3", "行4", "行5"},
                         {form.TextBox1Text, form.TextBox2Text, form.TextBox3Text, form.TextBox4Text, form.TextBox5Text, form.TextBox6Text})
            ' Cover text read later from an opened album's .ini stays on the next activation.
            form.TextBox1Text = "開いた表紙"
            ' A second activation must not copy Form2's lines over the value set since.
            Album.Raise(form, "OnActivated", EventArgs.Empty)
            Assert.Equal("開いた表紙", form.TextBox1Text)

            form.表紙設定ToolStripMenuItem.PerformClick()
            cover = Form2.Form2Instance
            ' Form2's Load fills its boxes from the main window's current cover lines.
            Assert.Equal("開いた表紙", cover.TextBox1.Text)
            Assert.Equal("行5", cover.TextBox6.Text)
            cover.TextBox1.Text = "取り消す"
            ' Cancel leaves OKText unset on the new dialog, so the next activation must copy
            ' nothing.
            cover.Cancel_Button.PerformClick()
            Album.Raise(form, "OnActivated", EventArgs.Empty)
            Assert.Equal("開いた表紙", form.TextBox1Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheApplicationsInfoAndClosesOnOk()
        Dim form = Album.Start()
        Try
            form.バージョン情報AToolStripMenuItem.PerformClick()
            Dim about = Application.OpenForms.OfType(Of AboutBox1)().Single()
            ' The expected values come from the entry assembly, or from the program's assembly
            ' when GetEntryAssembly gives Nothing.
            Dim info As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(If(Reflection.Assembly.GetEntryAssembly(), GetType(Form1).Assembly))
            Assert.Equal(info.Title, about.LabelProductName.Text)
            Assert.Equal("バージョン " & info.Version.ToString, about.LabelVersion.Text)
            Assert.Equal(info.Copyright, about.LabelCopyright.Text)
            Assert.Equal(info.CompanyName, about.LabelCompanyName.Text)
            Assert.Equal(info.Description, about.TextBoxDescription.Text)
            about.OKButton.PerformClick()
            Assert.True(about.IsDisposed)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheCoverLinesAndRowsThroughTheReport()
        Dim photo = Album.Photo(Color.Red)
        Dim form = Album.Start({"00001", "1", "基礎", "掘削", photo})
        Try
            form.TextBox1.Text = "一ページ"
            form.TextBox6.Text = "表紙の文字"
            form.印刷プレビューVToolStripMenuItem.PerformClick()
            Assert.True(form.ReportViewer1.Visible)
            Assert.False(form.印刷プレビューVToolStripMenuItem.Enabled)
            Dim text = form.ReportViewer1.Text
            ' AppendLine ends each line with Environment.NewLine. Matching vbLf therefore checks
            ' that the parameter's value ends right there.
            Assert.Contains("Report_Parameter_0: 一ページ" & vbLf, text)
            Assert.Contains("Report_Parameter_5: 表紙の文字" & vbLf, text)
            ' A photo appears in the report text as its byte count.
            Assert.Contains("ID: 00001 | No: 1 | タイトル: 基礎 | 文章: 掘削 | 写真: " & photo.Length & " bytes", text)
            ' Row 00003 was added by the form to complete the page. Its empty fields render as
            ' nothing after each colon.
            Assert.Contains("ID: 00003 | No:  | タイトル:  | 文章:  | 写真: " & vbLf, text)
            ' The report defines parameters 0 to 5 only, so a seventh parameter must be refused.
            Assert.Throws(Of ArgumentException)(Sub() form.ReportViewer1.LocalReport.SetParameters({New ReportParameter("Report_Parameter_6", "x")}))

            ' Closing the preview must hide the viewer and enable the preview menu item again.
            form.印刷プレビューを閉じるToolStripMenuItem1.PerformClick()
            Assert.False(form.ReportViewer1.Visible)
            Assert.True(form.印刷プレビューVToolStripMenuItem.Enabled)
        Finally
            form.Close()
        End Try
    End Sub

End Class
