' Stand-in for the report engine that renders the transfer slip (TransferSlip.rpt), which can't be had here.
' It reads no report file: it draws a plain one-page PDF with the title, then each column of the table's first row with its value.
Imports System.Data
Imports System.Globalization
Imports System.Text

Namespace Reporting
    Public NotInheritable Class ReportRenderer

        Private Sub New()
        End Sub

        Public Shared Function RenderPdf(ByVal reportFile As String, ByVal title As String, ByVal data As DataTable) As Byte()
            Dim content As New StringBuilder
            content.AppendFormat("BT /F1 16 Tf 50 790 Td ({0}) Tj ET", Escape(title)).Append(vbLf)
            Dim y = 760
            For Each column As DataColumn In If(data.Rows.Count > 0, data.Columns.Cast(Of DataColumn)(), {})
                content.AppendFormat("BT /F1 11 Tf 50 {0} Td ({1}: {2}) Tj ET", y, Escape(column.ColumnName), Escape(Convert.ToString(data.Rows(0)(column), CultureInfo.InvariantCulture))).Append(vbLf)
                y -= 18
            Next

            Dim objects = {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>",
                String.Format("<< /Length {0} >>" & vbLf & "stream" & vbLf & "{1}endstream", content.Length, content)}
            Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i = 0 To objects.Length - 1
                offsets.Add(pdf.Length)
                pdf.AppendFormat("{0} 0 obj" & vbLf & "{1}" & vbLf & "endobj" & vbLf, i + 1, objects(i))
            Next
            Dim xref = pdf.Length
            pdf.AppendFormat("xref" & vbLf & "0 {0}" & vbLf & "0000000000 65535 f " & vbLf, objects.Length + 1)
            For Each offset In offsets
                pdf.AppendFormat("{0:D10} 00000 n " & vbLf, offset)
            Next
            pdf.AppendFormat("trailer" & vbLf & "<< /Size {0} /Root 1 0 R >>" & vbLf & "startxref" & vbLf & "{1}" & vbLf & "%%EOF" & vbLf, objects.Length + 1, xref)
            Return Encoding.ASCII.GetBytes(pdf.ToString())
        End Function

        ''' <summary>Text as a PDF string: only ASCII, with its backslashes and brackets escaped.</summary>
        Private Shared Function Escape(ByVal text As String) As String
            Dim ascii = Encoding.ASCII.GetString(Encoding.ASCII.GetBytes(text))
            Return ascii.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
        End Function

    End Class
End Namespace
