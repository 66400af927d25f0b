' Stand-in for the bank's SMS and mail gateway: each message (recipient, subject, text) is
' appended to an outbox text file, whose path the appSetting "OutboxPath" gives
' (default ~/App_Data/outbox.txt), so that a user or a test reads OTPs and notices there.
Imports System.Configuration
Imports System.IO

Namespace MelleLio.WsHelpDesk.Proxy

    Public Module MessageGateway

        Private ReadOnly OutboxLock As New Object

        Public Sub Send(ByVal recipient As String, ByVal subject As String, ByVal text As String)
            Dim path As String = If(ConfigurationManager.AppSettings("OutboxPath"), "~/App_Data/outbox.txt")
            If path.StartsWith("~") Then path = HttpContext.Current.Server.MapPath(path)
            SyncLock OutboxLock
                Directory.CreateDirectory(System.IO.Path.GetDirectoryName(path))
                File.AppendAllText(path, String.Format("{0:u}" & vbTab & "{1}" & vbTab & "{2}" & vbTab & "{3}" & vbLf, DateTime.Now, recipient, subject, text))
            End SyncLock
        End Sub

    End Module

End Namespace
