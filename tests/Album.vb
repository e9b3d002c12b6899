Imports System.Reflection
Imports かんたん工事アルバムメーカー

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers that start the program's main window on rows put into the SQL Server stand-in's store,
''' raise its private handlers and answer the modal dialogs that they open.
''' </summary>
Public Module Album

    ''' <summary>Replaces the store's rows with these (ID, No, タイトル, 文章, 写真) through the program's adapter.</summary>
    Public Sub PutRows(ByVal ParamArray rows()() As Object)
        Dim adapter As New DataSet1TableAdapters.ｱﾙﾊﾞﾑ用TableAdapter
        Dim data As New DataSet1
        adapter.Fill(data.ｱﾙﾊﾞﾑ用)
        For Each row As DataRow In data.ｱﾙﾊﾞﾑ用.Rows
            row.Delete()
        Next
        adapter.Update(data)
        For Each values In rows
            data.ｱﾙﾊﾞﾑ用.Rows.Add(values)
        Next
        adapter.Update(data)
    End Sub

    ''' <summary>Opens Form1 as the program does, on a store holding these rows.</summary>
    Public Function Start(ByVal ParamArray rows()() As Object) As Form1
        PutRows(rows)
        Dim form As New Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>A small JPEG photo of one colour.</summary>
    Public Function Photo(ByVal colour As Color) As Byte()
        Using picture As New Bitmap(40, 30), g = Graphics.FromImage(picture), stream As New IO.MemoryStream
            g.Clear(colour)
            picture.Save(stream, Imaging.ImageFormat.Jpeg)
            Return stream.ToArray()
        End Using
    End Function

    ''' <summary>Writes a photo file of one colour into the folder and returns its path.</summary>
    Public Function PhotoFile(ByVal folder As String, ByVal name As String, ByVal colour As Color) As String
        IO.Directory.CreateDirectory(folder)
        Dim path = IO.Path.Combine(folder, name)
        IO.File.WriteAllBytes(path, Photo(colour))
        Return path
    End Function

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Function NewFolder() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "album-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>Selects the folder in the form's tree, one level at a time from the drive, as a user does.</summary>
    Public Function SelectFolder(ByVal form As Form1, ByVal folder As String) As TreeNode
        Dim node = form.TreeView1.Nodes(0)
        form.TreeView1.SelectedNode = node
        For Each part In folder.Split({IO.Path.DirectorySeparatorChar}, StringSplitOptions.RemoveEmptyEntries)
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
            form.TreeView1.SelectedNode = node
        Next
        Return node
    End Function

    ''' <summary>Calls a private member of the form (a handler, or a method such as tuika).</summary>
    Public Function Raise(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim method = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If args.Length = 0 AndAlso method.GetParameters().Length = 2 Then args = {target, EventArgs.Empty}
        Try
            Return method.Invoke(target, args)
        Catch e As TargetInvocationException
            Throw e.InnerException
        End Try
    End Function

    ''' <summary>Runs the action and answers each modal dialog that it opens with the next result; it fails when another number of dialogs opens.</summary>
    Public Sub Answering(ByVal action As Action, ByVal ParamArray results() As DialogResult)
        Dim answered As Integer = 0
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then
                                           ' A file dialog gives OK only through its own button. A dialog past
                                           ' the given answers is cancelled and counted, so the count check fails.
                                           Dim accept = TryCast(f.AcceptButton, Button)
                                           If answered >= results.Length Then
                                               f.DialogResult = DialogResult.Cancel
                                           ElseIf results(answered) = DialogResult.OK AndAlso accept IsNot Nothing Then
                                               accept.PerformClick()
                                           Else
                                               f.DialogResult = results(answered)
                                           End If
                                           answered += 1
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Assert.Equal(results.Length, answered)
    End Sub

End Module
