'''<summary>
'''アルバムの型指定された DataSet です。ｱﾙﾊﾞﾑ用 の一行が写真枠一つに当たります。
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet

    Private tableｱﾙﾊﾞﾑ用 As ｱﾙﾊﾞﾑ用DataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSet1"
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.tableｱﾙﾊﾞﾑ用 = New ｱﾙﾊﾞﾑ用DataTable()
        Me.Tables.Add(Me.tableｱﾙﾊﾞﾑ用)
    End Sub

    Public ReadOnly Property ｱﾙﾊﾞﾑ用() As ｱﾙﾊﾞﾑ用DataTable
        Get
            Return Me.tableｱﾙﾊﾞﾑ用
        End Get
    End Property

    'Form1 のデザイナーが設定するため、派生クラスで上書きします。
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    '''<summary>
    '''ID, No, タイトル, 文章, 写真 の列を持つ表です。ID が主キーです。
    '''</summary>
    Partial Public Class ｱﾙﾊﾞﾑ用DataTable
        Inherits Global.System.Data.DataTable

        Private Shared imgconv As New Global.System.Drawing.ImageConverter

        Public Sub New()
            MyBase.New("ｱﾙﾊﾞﾑ用")
            Dim columnID As Global.System.Data.DataColumn = Me.Columns.Add("ID", GetType(String))
            Me.Columns.Add("No", GetType(String))
            Me.Columns.Add("タイトル", GetType(String))
            Me.Columns.Add("文章", GetType(String))
            Me.Columns.Add("写真", GetType(Byte()))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        '写真枠の Image を写真列のバイト列に変換します（Mono の DataGridView は変換しないため）。
        Private Sub ｱﾙﾊﾞﾑ用DataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If TypeOf e.ProposedValue Is Global.System.Drawing.Image Then
                e.ProposedValue = imgconv.ConvertTo(e.ProposedValue, GetType(Byte()))
            End If
        End Sub
    End Class
End Class
