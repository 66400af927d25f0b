Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MelleLio.WsHelpDesk.Proxy
Imports Pelravia.UserControls

Namespace Pelravia.Bank

    ''' <summary>The mode a payment OTP is sent and checked with.</summary>
    Public Enum PaymentOTPType
        InternationalTransfer = 7
    End Enum

    Public Module BizGlobalModule

        ''' <summary>Asks the help-desk service to send an OTP to the client; returns the service's message.</summary>
        Public Function SendOTP(ByVal clientId As Integer, ByVal mode As Integer, ByVal userId As Integer) As String
            Dim client As New AppGlobalClient
            Dim message As String = client.SendOTP(clientId, mode)
            client.Close()
            Return message
        End Function

        ''' <summary>
        ''' Asks the service to check the OTP and, when given, the password. Shows the service's
        ''' refusal and returns False when either is refused.
        ''' </summary>
        Public Function ValidateOTP(ByVal clientId As Integer, ByVal otp As String, ByVal mode As Integer, ByVal password As String, ByVal otherPassword As String, ByVal request As HttpRequest, ByVal userId As Integer, ByVal sessionId As String) As Boolean
            Dim client As New AppGlobalClient
            Dim result As String = client.ValidateOTP(clientId, otp, mode, password)
            client.Close()
            If result = "SUCCESS" Then Return True
            MessageBox.Show(result, MessageBox.eMessageType.Error)
            Return False
        End Function

        ''' <summary>Renders the report with the data and sends it as a PDF download named after the title.</summary>
        Public Sub DownLoadPDF(ByVal data As DataSet, ByVal title As String, ByVal reportFile As String, ByVal options As Integer)
            Dim context As HttpContext = HttpContext.Current
            Dim report As New ReportDocument
            report.Load(context.Server.MapPath("~/" & reportFile))
            report.SetDataSource(data)
            report.ExportToHttpResponse(ExportFormatType.PortableDocFormat, context.Response, True, title)
        End Sub

    End Module

End Namespace
