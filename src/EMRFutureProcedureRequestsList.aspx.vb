' Lists future procedure requests for a date range chosen on the page. On first load both date
' boxes default to tomorrow and the repeater shows no rows. The search button parses the boxes in
' "dd/MM/yyyy" form, passes them to the business layer and binds the rows it returns. Any error
' clears the list and shows its message. The clear button restores the first-load state.
Imports Cylaza.Sysatro.CAS.Domain

Partial Public Class EMR_EMRFutureProcedureRequestsList
    Inherits System.Web.UI.Page
    Dim _genFun As New GenFunction

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The invariant culture keeps slashes as the separators whatever the server culture
            ' is, so the text always matches the "dd/MM/yyyy" format that the search parses.
            txtDateFrom.Value = DateTime.Today.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            txtDateTo.Value = DateTime.Today.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)

            ' Binding an empty table renders the repeater with no rows until a search runs.
            RptrFutureProLog.DataSource = New DataTable
            RptrFutureProLog.DataBind()

        End If
    End Sub
    Private Sub GetFutureProceduresList()
        Dim objList As New EMRFutureProcedureRequestsListBLL
        Dim dtList As DataTable
        dtList = New DataTable
        ' A blank box is never parsed, so its variable keeps DateTime's default, MinValue, and the
        ' query receives that value.
        Dim adDateFrom As DateTime
        Dim adDateTo As DateTime
        DivFutureProLogMsg.InnerText = ""

        Try

            If txtDateFrom.Value <> "" Then
                If _genFun.ConvertToDate(txtDateFrom.Value.Trim, adDateFrom, "dd/MM/yyyy") = False Then
                    Throw New Exception("Invalid From Date")
                End If
            End If
            If txtDateTo.Value <> "" Then
                If _genFun.ConvertToDate(txtDateTo.Value.Trim, adDateTo, "dd/MM/yyyy") = False Then
                    Throw New Exception("Invalid To Date")
                End If
            End If

            dtList = objList.GetFutureProceduresList(adDateFrom, adDateTo)
            ' Both branches rebind, so an empty result still clears rows left from an earlier
            ' search.
            If dtList.Rows.Count > 0 Then
                RptrFutureProLog.DataSource = dtList
                RptrFutureProLog.DataBind()
            Else
                RptrFutureProLog.DataSource = New DataTable
                RptrFutureProLog.DataBind()
            End If

        Catch ex As Exception
            ' Failures, including invalid dates, are logged and shown in place of the rows.
            RptrFutureProLog.DataSource = New DataTable
            RptrFutureProLog.DataBind()
            DivFutureProLogMsg.InnerText = ex.Message
            _genFun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Exit Sub
        End Try
    End Sub

    Protected Sub btnSearch_ServerClick(sender As Object, e As EventArgs) Handles btnSearch.ServerClick
        GetFutureProceduresList()
    End Sub
    Protected Sub btnClear_ServerClick(sender As Object, e As EventArgs) Handles btnClear.ServerClick
        ' These are the same tomorrow defaults that Page_Load sets on first load.
        txtDateFrom.Value = DateTime.Today.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        txtDateTo.Value = DateTime.Today.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        RptrFutureProLog.DataSource = New DataTable
        RptrFutureProLog.DataBind()
        DivFutureProLogMsg.InnerText = ""
    End Sub
End Class
