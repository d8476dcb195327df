Imports System.IO
Imports System.Web

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>Functions that the store's pages share: the session check and the error log.</summary>
    Public Class GenFunction

        Private Shared ReadOnly LogLock As New Object

        ''' <summary>Sends a browser whose session holds no store counter to the sign-in page and
        ''' ends the request.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If CStr(context.Session("StoreCounter")) = "" Then
                context.Response.Redirect("~/Login.aspx")
            End If
        End Sub

        ''' <summary>Appends one entry to the site's App_Data/ErrorLog.txt. Throws nothing, so the
        ''' page goes on.</summary>
        Public Sub AddToLogFile(message As String, ex As Exception, detail As String, moreDetail As String)
            Try
                Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
                Directory.CreateDirectory(folder)
                Dim entry As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine &
                    ex.GetType().FullName & Environment.NewLine & ex.StackTrace & Environment.NewLine &
                    detail & " " & moreDetail & Environment.NewLine & Environment.NewLine
                SyncLock LogLock
                    File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), entry)
                End SyncLock
            Catch
            End Try
        End Sub
    End Class
End Namespace
