' Stand-in for Crystal Reports (CrystalDecisions.*), which cannot be had here: it reads no .rpt
' design and renders the report as a plain one-page PDF: the title, then each column and value of
' the first row of the data's first table.
Imports System.Text

Namespace CrystalDecisions.Shared

    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument

        Private _data As DataSet

        ''' <summary>Records the report file; its design is not read.</summary>
        Public Sub Load(ByVal fileName As String)
        End Sub

        Public Sub SetDataSource(ByVal data As DataSet)
            _data = data
        End Sub

        ''' <summary>
        ''' Unlike Crystal Reports, which lays out the design that Load opened, this stub ignores
        ''' the format argument, always writes a PDF and prints only the title and the first row of
        ''' the first table.
        ''' </summary>
        Public Sub ExportToHttpResponse(ByVal format As CrystalDecisions.Shared.ExportFormatType, ByVal response As HttpResponse, ByVal asAttachment As Boolean, ByVal attachmentName As String)
            Dim lines As New List(Of String)
            lines.Add(attachmentName)
            If _data IsNot Nothing AndAlso _data.Tables.Count > 0 AndAlso _data.Tables(0).Rows.Count > 0 Then
                Dim row As DataRow = _data.Tables(0).Rows(0)
                For Each col As DataColumn In _data.Tables(0).Columns
                    lines.Add(col.ColumnName & ": " & row(col).ToString())
                Next
            End If
            Dim pdf As Byte() = RenderPdf(lines)
            response.Clear()
            response.ContentType = "application/pdf"
            response.AddHeader("Content-Disposition", If(asAttachment, "attachment", "inline") & "; filename=""" & attachmentName & ".pdf""")
            response.OutputStream.Write(pdf, 0, pdf.Length)
            response.End()
        End Sub

        ''' <summary>One A4 page of Helvetica text, a line each.</summary>
        Private Shared Function RenderPdf(ByVal lines As List(Of String)) As Byte()
            Dim latin As Encoding = Encoding.GetEncoding(1252)
            Dim content As New StringBuilder("BT /F1 12 Tf 50 800 Td 16 TL" & vbLf)
            For Each line As String In lines
                content.Append("(" & line.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
            Next
            content.Append("ET")
            Dim objects As String() = {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
                "<< /Length " & latin.GetByteCount(content.ToString()) & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream"}
            Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i As Integer = 0 To objects.Length - 1
                offsets.Add(latin.GetByteCount(pdf.ToString()))
                pdf.Append((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = latin.GetByteCount(pdf.ToString())
            pdf.Append("xref" & vbLf & "0 " & (objects.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each offset As Integer In offsets
                pdf.Append(offset.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (objects.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            Return latin.GetBytes(pdf.ToString())
        End Function

    End Class

End Namespace
