' Stand-in for the Bematech utility that exports a grid to Excel (not to be had here): it writes
' the grid's visible columns and rows as an Excel 2003 XML spreadsheet (SpreadsheetML).

Imports System.Windows.Forms
Imports System.Xml

Namespace Bematech.Utilitarios.ExportaExcel

    Public Class Planilha

        ''' <summary>Writes the grid to Arquivo, one row per grid row under a row of headers.</summary>
        Public Shared Sub Exportar(ByVal Grid As DataGridView, ByVal Arquivo As String)
            Dim colunas As New List(Of DataGridViewColumn)
            For Each coluna As DataGridViewColumn In Grid.Columns
                If coluna.Visible Then colunas.Add(coluna)
            Next
            colunas.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))

            Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
            Using xml As XmlWriter = XmlWriter.Create(Arquivo, New XmlWriterSettings With {.Indent = True})
                xml.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                xml.WriteStartElement("Workbook", ss)
                xml.WriteAttributeString("xmlns", "ss", Nothing, ss)
                xml.WriteStartElement("Worksheet", ss)
                xml.WriteAttributeString("Name", ss, "Planilha1")
                xml.WriteStartElement("Table", ss)
                Dim cabecalho As New List(Of Object)
                For Each coluna In colunas
                    cabecalho.Add(coluna.HeaderText)
                Next
                EscreveLinha(xml, cabecalho)
                For Each linha As DataGridViewRow In Grid.Rows
                    If linha.IsNewRow Then Continue For
                    Dim valores As New List(Of Object)
                    For Each coluna In colunas
                        Dim celula As DataGridViewCell = linha.Cells(coluna.Index)
                        valores.Add(If(celula.Value Is Nothing OrElse IsDBNull(celula.Value) OrElse TypeOf celula.Value Is String, celula.FormattedValue, celula.Value))
                    Next
                    EscreveLinha(xml, valores)
                Next
                xml.WriteEndElement()
                xml.WriteEndElement()
                xml.WriteEndElement()
            End Using
        End Sub

        Private Shared Sub EscreveLinha(ByVal xml As XmlWriter, ByVal Valores As List(Of Object))
            Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
            xml.WriteStartElement("Row", ss)
            For Each valor In Valores
                xml.WriteStartElement("Cell", ss)
                xml.WriteStartElement("Data", ss)
                Dim numero As Boolean = TypeOf valor Is Integer OrElse TypeOf valor Is Long OrElse TypeOf valor Is Decimal OrElse TypeOf valor Is Double
                xml.WriteAttributeString("Type", ss, If(numero, "Number", "String"))
                xml.WriteString(If(numero, Convert.ToString(valor, Globalization.CultureInfo.InvariantCulture), Convert.ToString(valor)))
                xml.WriteEndElement()
                xml.WriteEndElement()
            Next
            xml.WriteEndElement()
        End Sub
    End Class

End Namespace
