Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Helpers shared by the screens: client scripts, date parsing, the log file and the sign-in check.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Registers the script with the page's ScriptManager, so that it runs after a full postback and after
        ''' an UpdatePanel postback alike. With bStartup the script runs once the form has loaded; otherwise it
        ''' runs where the form starts. Each call gets its own key, so no call's script is dropped.
        ''' </summary>
        Public Sub RunScript(ByVal oPage As Page, ByVal sScript As String, ByVal bStartup As Boolean)
            Dim sKey As String = Guid.NewGuid().ToString()
            If bStartup Then
                ScriptManager.RegisterStartupScript(oPage, oPage.GetType(), sKey, sScript, True)
            Else
                ScriptManager.RegisterClientScriptBlock(oPage, oPage.GetType(), sKey, sScript, True)
            End If
        End Sub

        ''' <summary>
        ''' Parses the text in exactly the given format and the invariant culture. Returns whether it could.
        ''' </summary>
        Public Function ConvertToDate(ByVal sText As String, ByRef dtDate As Date, ByVal sFormat As String) As Boolean
            Return Date.TryParseExact(sText, sFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, dtDate)
        End Function

        ''' <summary>
        ''' Appends the message, any further details and the exception to the day's file in the folder set by
        ''' the LogFolder setting.
        ''' </summary>
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal ParamArray sDetails() As String)
            Dim sFolder As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFolder"))
            Directory.CreateDirectory(sFolder)
            Dim sText As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & sMessage
            For Each sDetail As String In sDetails
                If sDetail <> "" Then sText &= " | " & sDetail
            Next
            If ex IsNot Nothing Then sText &= Environment.NewLine & ex.ToString()
            File.AppendAllText(Path.Combine(sFolder, Date.Now.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & ".log"),
                               sText & Environment.NewLine)
        End Sub

        ''' <summary>
        ''' A request from a user who has not signed in goes no further: it is sent to the sign-in page.
        ''' </summary>
        Public Sub CheckSession()
            Dim oContext As HttpContext = HttpContext.Current
            If Not oContext.Request.IsAuthenticated Then
                oContext.Response.Redirect(FormsAuthentication.LoginUrl & "?ReturnUrl=" &
                                           HttpUtility.UrlEncode(oContext.Request.RawUrl), True)
            End If
        End Sub

    End Class

End Namespace
