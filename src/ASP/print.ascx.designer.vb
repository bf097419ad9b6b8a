Option Strict On
Option Explicit On


Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class usercontrols_ui_print_ascx
        Inherits Global.ui_Print

        Private Shared __initialized As Boolean

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/UserControls/ui_Print.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlImageButton1() As Global.System.Web.UI.WebControls.ImageButton
            Dim button As New Global.System.Web.UI.WebControls.ImageButton()
            ImageButton1 = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "ImageButton1"
            button.ImageUrl = "~/App_Themes/bank_theme1/OtherImages/Printer 3.jpg"
            button.ToolTip = "Print"
            button.OnClientClick = "javascript:printGridContent();return false;"
            Return button
        End Function

        Private Sub __BuildControlTree(ByVal __ctrl As usercontrols_ui_print_ascx)
            Dim button As Global.System.Web.UI.WebControls.ImageButton = __BuildControlImageButton1()
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(button)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
