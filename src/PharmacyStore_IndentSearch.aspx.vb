' Lists the indents for the store counter kept in session, optionally narrowed to one indent
' number the user types. Page_Load only checks the session. The search button either calls loadful
' for the full list or pads the typed number and runs the same business-layer search. Both paths
' bind the repeater and register the client scripts onL and setPageNation. On any failure they log
' the error, empty the repeater and show an alert.
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Partial Class PharmacyStore_IndentSearch
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            Dim obj As New GenFunction
            If IsPostBack = False Then
                obj.CheckSession()
            End If
            obj.CheckSession()
        Catch ex As Exception
            Dim obj As New GenFunction
            obj.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the unfiltered list by passing an empty indent number to INTwiseSearch. The search
    ''' button reuses it when its box is empty.
    ''' </summary>
    Public Sub loadful()
        Try
            Dim databl As New IndentSearchBLL

            Dim dtBlank As DataTable
            ' CStr turns a missing session entry into an empty string rather than Nothing.
            Dim STRCounter As String = CStr(Session("StoreCounter"))

            dtBlank = databl.INTwiseSearch("", STRCounter)

            rptINTWiseSearch.DataSource = dtBlank
            rptINTWiseSearch.DataBind()


            ' The startup script runs once the page has loaded, while the client block is emitted
            ' earlier in the page.
            System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "getscript1", "onL()", True)
            System.Web.UI.ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)

        Catch ex As Exception
            Dim obj As New GenFunction
            obj.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Binding Nothing clears rows left from an earlier search, so stale results are not
            ' shown after an error.
            rptINTWiseSearch.DataSource = Nothing
            rptINTWiseSearch.DataBind()
            System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "searcherror", "alert('The search failed. Please try again.');", True)
        End Try
    End Sub

    Protected Sub INTsearchBtn_Click(sender As Object, e As System.EventArgs) Handles INTsearchBtn.Click
        Try
            ' An empty box means no filter, so the whole list for the counter is shown.
            If INTsearchTxt.Text = "" Then
                loadful()
            Else
                Dim databl As New IndentSearchBLL
                Dim STRCounter As String = CStr(Session("StoreCounter"))
                Dim dt As DataTable
                ' Short numbers get leading zeros, for example "123" becomes "000123". Text of six
                ' or more characters is left unchanged. Writing the result back to the box lets
                ' the user see the padded value after the postback.
                INTsearchTxt.Text = INTsearchTxt.Text.PadLeft(6, "0"c)

                dt = databl.INTwiseSearch(INTsearchTxt.Text, STRCounter)

                rptINTWiseSearch.DataSource = dt
                rptINTWiseSearch.DataBind()

                System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "getscript1", "onL()", True)
                System.Web.UI.ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            End If

        Catch ex As Exception
            ' A failure is logged, the results are cleared and the user is told, so no earlier rows pass for its answer.
            Dim obj As New GenFunction
            obj.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            rptINTWiseSearch.DataSource = Nothing
            rptINTWiseSearch.DataBind()
            System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "searcherror", "alert('The search failed. Please try again.');", True)
        End Try
    End Sub
End Class
