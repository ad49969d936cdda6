' Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports, a report engine that no
' registry serves): a plain renderer, not the engine. There is no .rpt designer file to read, so
' Load takes the report's file name and nothing from it. What the report shows is what it was
' given: its parameter values, its record selection formula, the rows of each data source set
' with SetDataSource and, for the table that the selection formula names, the rows that formula
' selects from the database that ApplyLogOnInfo points at. ExportToDisk writes them to a PDF or to
' an Excel file, PrintToPrinter prints them, and CrystalReportViewer shows them.

Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private sArchivo As String = ""

        Public ReadOnly Property Database As New Database
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public Property RecordSelectionFormula As String = ""

        ''' <summary>
        ''' Takes the report file; it need not exist. Without its design the report has one table,
        ''' the one its selection formula names, and one parameter of its own, REPORTE, the file
        ''' name; every other parameter field is declared when the code names it.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            sArchivo = filename
            Database.Tables.Clear()
            Database.Tables.Add(New Table(""))
            DataDefinition.ParameterFields.Clear()
            DataDefinition.ParameterFields.Item("REPORTE").ApplyCurrentValues(New ParameterValues From {New ParameterDiscreteValue With {.Value = filename}})
        End Sub

        ''' <summary>Lets go of the loaded report: its file, its tables and its parameters.</summary>
        Public Sub Close()
            sArchivo = ""
            Database.Tables.Clear()
            DataDefinition.ParameterFields.Clear()
        End Sub

        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            Dim c As ContenidoReporte = Contenido()
            Select Case formatType
                Case ExportFormatType.PortableDocFormat
                    c.EscribirPdf(fileName)
                Case ExportFormatType.ExcelRecord
                    c.EscribirExcel(fileName)
                Case Else
                    Throw New NotSupportedException("Formato de exportación no soportado: " & formatType.ToString)
            End Select
        End Sub

        ''' <summary>Prints on PrintOptions.PrinterName, or on the default printer when it is empty.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim c As ContenidoReporte = Contenido()
            Using doc As New PrintDocument
                doc.DocumentName = c.Titulo
                If PrintOptions.PrinterName <> "" Then
                    If Not PrinterSettings.InstalledPrinters.Cast(Of String).Contains(PrintOptions.PrinterName) Then
                        Throw New InvalidOperationException("La impresora '" & PrintOptions.PrinterName & "' no está instalada.")
                    End If
                    doc.PrinterSettings.PrinterName = PrintOptions.PrinterName
                End If
                doc.PrinterSettings.Copies = CShort(Math.Max(nCopies, 1))
                doc.PrinterSettings.Collate = collated
                doc.PrintController = New StandardPrintController
                Dim paginas As PaginasReporte = Nothing
                Dim iPagina As Integer
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        If paginas Is Nothing Then
                            paginas = PaginasReporte.Armar(c, e.MarginBounds)
                            iPagina = Math.Max(startPageN, 1) - 1
                        End If
                        Using hoja As Bitmap = paginas.Hoja(iPagina, e.PageBounds.Size, 200)
                            e.Graphics.DrawImage(hoja, e.PageBounds)
                        End Using
                        iPagina += 1
                        e.HasMorePages = iPagina < paginas.Cantidad AndAlso (endPageN <= 0 OrElse iPagina < endPageN)
                    End Sub
                doc.Print()
            End Using
        End Sub

        ''' <summary>What the report shows, worked out anew for each output.</summary>
        Friend Function Contenido() As ContenidoReporte
            Dim c As New ContenidoReporte With {.Titulo = Path.GetFileNameWithoutExtension(sArchivo.Replace("\"c, "/"c)), .Formula = RecordSelectionFormula}
            For Each campo As ParameterFieldDefinition In DataDefinition.ParameterFields
                c.Parametros.Add(New KeyValuePair(Of String, String)(campo.ParameterFieldName,
                    String.Join(", ", campo.Valores.Select(Function(v) Convert.ToString(v)))))
            Next
            For Each tabla As Table In Database.Tables
                If TypeOf tabla.Origen Is DataTable Then
                    c.Tablas.Add(CType(tabla.Origen, DataTable))
                ElseIf TypeOf tabla.Origen Is DataSet Then
                    c.Tablas.AddRange(CType(tabla.Origen, DataSet).Tables.Cast(Of DataTable))
                ElseIf tabla.Name = "" AndAlso RecordSelectionFormula.Trim <> "" AndAlso tabla.LogOnInfo IsNot Nothing Then
                    c.Tablas.Add(Consultar(tabla.LogOnInfo.ConnectionInfo))
                End If
            Next
            Return c
        End Function

        ''' <summary>
        ''' The rows that the selection formula picks from its table, as the report would read them.
        ''' Crystal writes a table "VISTA CP" as VISTA_CP, so that name is tried first, then the
        ''' alias itself.
        ''' </summary>
        Private Function Consultar(ByVal conexion As ConnectionInfo) As DataTable
            Dim formula As New FormulaSeleccion(RecordSelectionFormula)
            Using cn As New SqlConnection(CadenaConexion(conexion))
                cn.Open()
                Dim nombres() As String = {formula.Tabla.Replace("_"c, " "c), formula.Tabla}
                For i As Integer = 0 To If(nombres(0) = nombres(1), 0, 1)
                    Try
                        Using cmd As New SqlCommand("SELECT * FROM [" & nombres(i) & "] WHERE " & formula.Where, cn)
                            For p As Integer = 0 To formula.Valores.Count - 1
                                cmd.Parameters.AddWithValue("@p" & p, formula.Valores(p))
                            Next
                            Dim tabla As New DataTable(formula.Tabla)
                            Using da As New SqlDataAdapter(cmd)
                                da.Fill(tabla)
                            End Using
                            Return tabla
                        End Using
                    Catch ex As SqlException When i = 0 AndAlso nombres(0) <> nombres(1)
                    End Try
                Next
            End Using
            Return Nothing
        End Function

        ''' <summary>
        ''' ServerName is a server, or the path of an ODBC file DSN whose SERVER (and DATABASE, when
        ''' DatabaseName is empty) the connection uses, with the logon's user and password.
        ''' </summary>
        Private Shared Function CadenaConexion(ByVal ci As ConnectionInfo) As String
            Dim servidor As String = ci.ServerName
            Dim base As String = ci.DatabaseName
            If servidor.EndsWith(".dsn", StringComparison.OrdinalIgnoreCase) Then
                ' Opened rather than looked up: under Mono, File.Exists does not find a "C:\..." path
                ' that MONO_IOMAP opens.
                Dim lineas() As String
                Try
                    lineas = File.ReadAllLines(servidor)
                Catch ex As Exception When TypeOf ex Is FileNotFoundException OrElse TypeOf ex Is DirectoryNotFoundException
                    Throw New InvalidOperationException("Error al iniciar la sesión en la base de datos: no se encuentra el DSN " & servidor & ".")
                End Try
                For Each linea As String In lineas
                    Dim i As Integer = linea.IndexOf("="c)
                    If i < 0 Then Continue For
                    Select Case linea.Substring(0, i).Trim.ToUpperInvariant
                        Case "SERVER" : servidor = linea.Substring(i + 1).Trim
                        Case "DATABASE" : If base = "" Then base = linea.Substring(i + 1).Trim
                    End Select
                Next
            End If
            Dim cadena As New SqlConnectionStringBuilder With {.DataSource = servidor, .InitialCatalog = base, .UserID = ci.UserID, .Password = ci.Password}
            Return cadena.ConnectionString
        End Function

    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>The report's tables; one named by the code that the report lacks is added.</summary>
    Public Class Tables
        Inherits List(Of Table)

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Table
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Table
            Get
                Dim tabla As Table = Find(Function(t) String.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase))
                If tabla Is Nothing Then
                    tabla = New Table(name)
                    Add(tabla)
                End If
                Return tabla
            End Get
        End Property
    End Class

    Public Class Table
        Public ReadOnly Property Name As String
        Friend Property LogOnInfo As TableLogOnInfo
        Friend Property Origen As Object

        Friend Sub New(ByVal nombre As String)
            Name = nombre
        End Sub

        Public Sub ApplyLogOnInfo(ByVal logonInfo As TableLogOnInfo)
            Me.LogOnInfo = logonInfo
        End Sub

        ''' <summary>A DataTable or a DataSet whose rows the report shows instead of the database's.</summary>
        Public Sub SetDataSource(ByVal val As Object)
            If Not (TypeOf val Is DataTable OrElse TypeOf val Is DataSet) Then Throw New ArgumentException("El origen de datos debe ser un DataTable o un DataSet.")
            Origen = val
        End Sub
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class ParameterFieldDefinitions
        Inherits List(Of ParameterFieldDefinition)

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        ''' <summary>The field of that name; without the report's design, a new name declares it.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As ParameterFieldDefinition
            Get
                Dim campo As ParameterFieldDefinition = Find(Function(p) String.Equals(p.ParameterFieldName, fieldName, StringComparison.OrdinalIgnoreCase))
                If campo Is Nothing Then
                    campo = New ParameterFieldDefinition(fieldName)
                    Add(campo)
                End If
                Return campo
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Public ReadOnly Property ParameterFieldName As String
        Friend ReadOnly Property Valores As New List(Of Object)

        Friend Sub New(ByVal nombre As String)
            ParameterFieldName = nombre
        End Sub

        ''' <summary>A copy of the applied values, to add to and apply again.</summary>
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Dim copia As New ParameterValues
                copia.AddRange(Valores.Select(Function(v) New ParameterDiscreteValue With {.Value = v}))
                Return copia
            End Get
        End Property

        ''' <summary>Keeps the values as they are now; a value object changed later does not count.</summary>
        Public Sub ApplyCurrentValues(ByVal currentValues As ParameterValues)
            Valores.Clear()
            Valores.AddRange(currentValues.OfType(Of ParameterDiscreteValue).Select(Function(v) v.Value))
        End Sub
    End Class

    Public Class ReportDefinition
        ''' <summary>Without the report's design there are no sections, and so no subreports.</summary>
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class Sections
        Inherits List(Of Section)
    End Class

    Public Class Section
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class

    Public Class ReportObjects
        Inherits List(Of ReportObject)
    End Class

    Public Class ReportObject
        Public Property Kind As ReportObjectKind
    End Class

    Public Class SubreportObject
        Inherits ReportObject

        Public Property SubreportName As String = ""

        Public Function OpenSubreport(ByVal subreportName As String) As ReportDocument
            Dim subreporte As New ReportDocument
            subreporte.Load(subreportName)
            Return subreporte
        End Function
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

End Namespace
