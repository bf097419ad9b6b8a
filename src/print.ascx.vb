' Builds a client-side JavaScript function, printGridContent, that prints one grid element from
' the page. On each load, Page_Load takes the element's client ID from GridToPrintClientID, or
' from GridToPrint with a fixed prefix when that is empty, and registers the script on the hosting
' page. The script copies the grid's surrounding markup into a popup window, prints it and closes
' the window.
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports System.Text

Public Class ui_Print
    Inherits System.Web.UI.UserControl

    Protected WithEvents ImageButton1 As ImageButton

    Private _datasource As Object
    Private _gridToPrint As String
    Private _gridToPrintClientID As String

    Public Property DataSource() As Object
        Get
            Return _datasource

        End Get
        Set(ByVal value As Object)
            _datasource = value


        End Set


    End Property


    Public Property GridToPrint() As String
        Get
            Return _gridToPrint
        End Get
        Set(ByVal value As String)
            _gridToPrint = value
        End Set
    End Property

    Public Property GridToPrintClientID() As String
        Get
            Return _gridToPrintClientID
        End Get
        Set(ByVal value As String)
            _gridToPrintClientID = value
        End Set
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim gridClientId As String
        ' Example: GridToPrint "gvTickets" gives "ctl00_CPH_HelpDesk_gvTickets"; a non-empty
        ' GridToPrintClientID below replaces this.
        gridClientId = "ctl00_CPH_HelpDesk_" & GridToPrint

        If Not System.String.IsNullOrEmpty(GridToPrintClientID) Then
            gridClientId = GridToPrintClientID
        End If


        ' The current handler must be a Page for this cast and the registration below to work.
        Dim cs As ClientScriptManager = CType(HttpContext.Current.Handler, Page).ClientScript

        Dim jsScript As New StringBuilder
        jsScript.AppendLine("function printGridContent()")
        jsScript.AppendLine("{")
        jsScript.AppendLine(String.Format("document.getElementById('{0}').style.fontsize='10';", gridClientId))
        jsScript.AppendLine(String.Format("var prtContent = document.getElementById('{0}');", gridClientId))
        jsScript.AppendLine("var WinPrint = window.open('','','left=1,top=1, width=900px,height=600px,toolbar=0,scrollbars=0,status=0');")
        ' Writing the parent's innerHTML prints the grid together with any sibling markup in the
        ' same container.
        jsScript.AppendLine("WinPrint.document.write(prtContent.parentNode.innerHTML);")
        jsScript.AppendLine("WinPrint.document.close();")
        jsScript.AppendLine("WinPrint.focus();")
        jsScript.AppendLine("WinPrint.print();")
        jsScript.AppendLine("WinPrint.close();")
        jsScript.AppendLine("return false;")
        jsScript.AppendLine("}")

        ' Registration is keyed by page type and "key1", so a second instance on the same page
        ' adds no second function; True wraps the code in script tags.
        cs.RegisterClientScriptBlock(CType(HttpContext.Current.Handler, Page).GetType, "key1", jsScript.ToString(), True)


    End Sub

End Class

Namespace __ASP
    Friend Class FastObjectFactory_app_web_ui_print_ascx_6bb32623
        ''' <summary>
        ''' The private constructor stops outside code from creating instances, so callers use the
        ''' shared factory function.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function Create_ASP_usercontrols_ui_print_ascx() As Object
            Return New ASP.usercontrols_ui_print_ascx()
        End Function
    End Class
End Namespace
