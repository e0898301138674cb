Imports System.Web
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Core

''' <summary>
''' The suggestions for the category box: the categories whose name begins with the typed text (term), as
''' JSON, behind the same sign-in check as the page.
''' </summary>
Public Class MedicineCategoryHandler
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return False
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Call New GenFunction().CheckSession()
        Dim objDtb As DataTable = New IndentBLL().GetMedicineCategory(context.Request("term"), "Get")
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(
            objDtb.AsEnumerable().Select(Function(r) New With {.MC_CODE = r("MC_CODE"), .MCC_DESC = r("MCC_DESC")})))
    End Sub

End Class
