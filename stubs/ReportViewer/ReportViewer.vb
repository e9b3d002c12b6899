' Stand-in for Microsoft's ReportViewer control (Microsoft.Reporting.WinForms), which no registry
' here serves. It holds only the members that the album program calls. It reads the .rdlc report
' from the embedded resource that ReportEmbeddedResource names and shows, as plain text, the
' report's parameters with their values and the rows of the report's data set with its fields.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Class ReportParameter
        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
        Public Property Name As String
        Public Property Value As String
    End Class

    ''' <summary>
    ''' The public ReportDataSource also has constructors that take the name and value. This stub
    ''' has only the parameterless one.
    ''' </summary>
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public Property ReportEmbeddedResource As String
        Private ReadOnly values As New Dictionary(Of String, String)

        ''' <summary>The report definition, read from the first loaded assembly that embeds it.</summary>
        Friend Function Definition() As XDocument
            For Each asm In AppDomain.CurrentDomain.GetAssemblies()
                If asm.IsDynamic Then Continue For
                Using s = asm.GetManifestResourceStream(ReportEmbeddedResource)
                    If s IsNot Nothing Then Return XDocument.Load(s)
                End Using
            Next
            Throw New InvalidOperationException("The report definition '" & ReportEmbeddedResource & "' was not found.")
        End Function

        Private Shared Function Named(ByVal doc As XContainer, ByVal kind As String) As IEnumerable(Of XElement)
            Return doc.Descendants().Where(Function(x) x.Name.LocalName = kind)
        End Function

        Private Shared Function Child(ByVal x As XElement, ByVal name As String) As String
            Dim c = x.Elements().FirstOrDefault(Function(e) e.Name.LocalName = name)
            Return If(c Is Nothing, Nothing, c.Value)
        End Function

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            Dim defined = Named(Definition(), "ReportParameter").Select(Function(p) CStr(p.Attribute("Name"))).ToList()
            For Each p In parameters
                If Not defined.Contains(p.Name) Then
                    Throw New ArgumentException("The report has no parameter named '" & p.Name & "'.")
                End If
            Next
            For Each p In parameters
                values(p.Name) = p.Value
            Next
        End Sub

        ''' <summary>The report as plain text: each parameter with its value, then each data set's rows.</summary>
        Friend Function Render() As String
            Dim doc = Definition()
            Dim text As New System.Text.StringBuilder
            For Each p In Named(doc, "ReportParameter")
                Dim name = CStr(p.Attribute("Name"))
                Dim value As String = Nothing
                values.TryGetValue(name, value)
                text.AppendLine(name & ": " & value)
            Next
            For Each ds In Named(doc, "DataSet")
                Dim name = CStr(ds.Attribute("Name"))
                text.AppendLine("[" & name & "]")
                Dim source = DataSources.FirstOrDefault(Function(d) d.Name = name)
                If source Is Nothing OrElse source.Value Is Nothing Then Continue For
                Dim list As Object = source.Value
                If TypeOf list Is IListSource Then list = DirectCast(list, IListSource).GetList()
                Dim fields = Named(ds, "Field").ToList()
                For Each item In DirectCast(list, IEnumerable)
                    Dim props = TypeDescriptor.GetProperties(item)
                    Dim cells As New List(Of String)
                    For Each f In fields
                        Dim prop = props.Find(Child(f, "DataField"), False)
                        Dim v = If(prop Is Nothing, Nothing, prop.GetValue(item))
                        If TypeOf v Is Byte() Then v = DirectCast(v, Byte()).Length & " bytes"
                        cells.Add(CStr(f.Attribute("Name")) & ": " & If(v Is Nothing OrElse TypeOf v Is DBNull, "", v.ToString()))
                    Next
                    text.AppendLine(String.Join(" | ", cells))
                Next
            Next
            Return text.ToString()
        End Function
    End Class

    Public Class ReportViewer
        Inherits UserControl

        ''' <summary>
        ''' The public ReportViewer draws the laid-out report pages. This stub only writes plain
        ''' text into a read-only text box.
        ''' </summary>
        Private ReadOnly page As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(page)
        End Sub

        Public ReadOnly Property LocalReport As New LocalReport

        ''' <summary>Shows the report, as plain text, in the control.</summary>
        Public Sub RefreshReport()
            ' In the public control, RefreshReport starts processing and drawing the report. In
            ' this stub it rebuilds the text at once from the definition, the set parameters and
            ' the data sources. A byte array is shown as its length.
            page.Text = LocalReport.Render()
        End Sub

        ''' <summary>The text that the control shows.</summary>
        Public Overrides Property Text As String
            Get
                Return page.Text
            End Get
            Set(ByVal value As String)
                page.Text = value
            End Set
        End Property
    End Class

End Namespace
