Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.Security
Imports System.Web.UI

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' General functions shared by the nursing pages.
    ''' </summary>
    Public Class GenFunction

        Private Shared ReadOnly LogLock As New Object

        ''' <summary>
        ''' Sends the request to the sign-in page when the session holds no signed-in user.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserName") Is Nothing Then
                context.Response.Redirect(FormsAuthentication.LoginUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>
        ''' Runs the script in the browser after this request, in full and partial postbacks alike.
        ''' Layout scripts wait for the document to be ready; messages and focus run at once.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, Optional ByVal waitForDocumentReady As Boolean = True)
            If waitForDocumentReady Then
                script = "$(function () { " & script & " });"
            End If
            ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript" & Guid.NewGuid().ToString("N"), script, True)
        End Sub

        ''' <summary>
        ''' Parses the value exactly in the given format; False when it is empty or not in that format.
        ''' </summary>
        Public Function ConvertToDate(ByVal value As Object, ByRef result As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(Convert.ToString(value).Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>
        ''' Appends a timestamped entry to the application's error log file.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception)
            Dim logFile As String = ConfigurationManager.AppSettings("ErrorLogFile")
            If logFile.StartsWith("~") Then
                logFile = HostingEnvironment.MapPath(logFile)
            End If
            SyncLock LogLock
                Directory.CreateDirectory(Path.GetDirectoryName(logFile))
                File.AppendAllText(logFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine & ex.ToString() & Environment.NewLine & Environment.NewLine)
            End SyncLock
        End Sub

    End Class

End Namespace
