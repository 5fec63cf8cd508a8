Imports System.Web
Imports Header
Imports System.Web.SessionState

''' <summary>
''' The host's part: signs the user named in the query string in (CompanyId, LoginType, StudentId,
''' RoleId; the sample user when none is given), records the role through the library and writes
''' a page with the V2 header, or the V3 header when V=3.
''' </summary>
Public Class HeaderPage
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return False
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim query = context.Request.QueryString
        Dim companyId As String = If(query("CompanyId"), "1")
        Dim loginType As String = If(query("LoginType"), "admin")
        Dim studentId As String = If(query("StudentId"), "S100")
        Dim roleId As String = If(query("RoleId"), "1")

        SessionCompany.CompanyID = companyId
        Dim page As New HeaderMenu()
        page.AssignAllRolesAndThemesV2(loginType, String.Empty, studentId, roleId, companyId)
        SessionCompany.StudentId = studentId
        SessionCompany.RoleId = roleId

        Dim width, height As Short
        Dim bg = "", titleBg = "", inverse = "", titleText = ""
        Dim header As String
        If query("V") = "3" Then
            header = page.DisplayV3(HeaderMenu.HeaderTypeName.PullDownMenu, "Organization", Nothing, SessionCompany.StudentIdPrimary, studentId, width, height, "", "", "", bg, titleBg, inverse, titleText, loginType, roleId)
        Else
            header = page.DisplayV2(HeaderMenu.HeaderTypeName.PullDownMenu, "Organization", Nothing, SessionCompany.StudentIdPrimary, studentId, width, height, "", "", "", bg, titleBg, inverse, titleText, loginType, roleId)
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><meta charset='utf-8'></head><body>" & header & "</td></tr></table></div></td></tr></table></body></html>")
    End Sub

End Class
