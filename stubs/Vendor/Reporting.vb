' Stand-in for Microsoft.Reporting.WinForms (the report viewer control): shows the table of the embedded .rdlc
' report, its header texts over the rows of the data source the table is bound to.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports System.Xml

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Sub New()
        End Sub

        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub

        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class LocalReport
        Private _resource As String
        Private _assembly As Assembly

        Public ReadOnly Property DataSources As New List(Of ReportDataSource)

        ''' <summary>Like the real viewer, the resource is looked up in the assembly that names it.</summary>
        Public Property ReportEmbeddedResource As String
            Get
                Return _resource
            End Get
            <MethodImpl(MethodImplOptions.NoInlining)>
            Set(value As String)
                _resource = value
                _assembly = Assembly.GetCallingAssembly()
            End Set
        End Property

        Friend Function LoadDefinition() As XmlDocument
            Dim doc As New XmlDocument()
            Using stream = _assembly.GetManifestResourceStream(_resource)
                doc.Load(stream)
            End Using
            Return doc
        End Function
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AutoGenerateColumns = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .RowHeadersVisible = False,
            .BackgroundColor = Drawing.Color.White}

        Public Sub New()
            Controls.Add(_grid)
        End Sub

        Public ReadOnly Property LocalReport As New LocalReport

        Public Sub Reset()
            _LocalReport = New LocalReport
            _grid.DataSource = Nothing
            _grid.Columns.Clear()
        End Sub

        ''' <summary>Lays out the report's table: a column per cell of its first (header) row, bound to the field
        ''' its detail row shows, over the data source named by the table's DataSetName.</summary>
        Public Sub RefreshReport()
            _grid.DataSource = Nothing
            _grid.Columns.Clear()
            Dim tablix = LocalReport.LoadDefinition().GetElementsByTagName("Tablix")(0)
            Dim dataSetName = tablix("DataSetName").InnerText
            Dim rows = tablix("TablixBody")("TablixRows").ChildNodes
            Dim headers = rows(0).SelectNodes(".//*[local-name()='Value']")
            Dim fields = rows(1).SelectNodes(".//*[local-name()='Value']")
            For i = 0 To headers.Count - 1
                ' A detail cell reads "=Fields!Name.Value".
                Dim field = fields(i).InnerText.Trim().Substring("=Fields!".Length)
                field = field.Substring(0, field.Length - ".Value".Length)
                _grid.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = headers(i).InnerText, .DataPropertyName = field})
            Next
            _grid.DataSource = LocalReport.DataSources.First(Function(s) s.Name = dataSetName).Value
        End Sub
    End Class

End Namespace
