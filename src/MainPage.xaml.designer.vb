Option Strict On
Option Explicit On


Partial Public Class MainPage
    Inherits System.Windows.Controls.UserControl

    '''<summary>
    '''LayoutRoot control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid

    '''<summary>
    '''userAvatar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents userAvatar As Global.SLYahooDuplex.UserImage

    '''<summary>
    '''tvBuddyList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents tvBuddyList As yTreeView

    '''<summary>
    '''tbIMWindowContainer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents tbIMWindowContainer As Global.System.Windows.Controls.TabControl

    '''<summary>
    '''pnlAppCover control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents pnlAppCover As Global.System.Windows.Controls.Border

    '''<summary>
    '''ucLogin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ucLogin As Global.SLYahooDuplex.Login

    '''<summary>
    '''ucEmailPopup control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ucEmailPopup As Global.SLYahooDuplex.EmailPopup

    '''<summary>
    '''btnLogout control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents btnLogout As Global.System.Windows.Controls.Button

    '''<summary>
    '''pnlFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents pnlFooter As Global.System.Windows.Controls.Grid

    '''<summary>
    '''hlkReportBug control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents hlkReportBug As Global.System.Windows.Controls.HyperlinkButton

    '''<summary>
    '''hlkAboutMe control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents hlkAboutMe As Global.System.Windows.Controls.HyperlinkButton

    '''<summary>
    '''hlkContactMe control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents hlkContactMe As Global.System.Windows.Controls.HyperlinkButton
    Private _contentLoaded As Boolean

    '''<summary>
    '''InitializeComponent
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/MainPage.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),Global.System.Windows.Controls.Grid)
        Me.userAvatar = CType(Me.FindName("userAvatar"),Global.SLYahooDuplex.UserImage)
        Me.tvBuddyList = CType(Me.FindName("tvBuddyList"),yTreeView)
        Me.tbIMWindowContainer = CType(Me.FindName("tbIMWindowContainer"),Global.System.Windows.Controls.TabControl)
        Me.pnlAppCover = CType(Me.FindName("pnlAppCover"),Global.System.Windows.Controls.Border)
        Me.ucLogin = CType(Me.FindName("ucLogin"),Global.SLYahooDuplex.Login)
        Me.ucEmailPopup = CType(Me.FindName("ucEmailPopup"),Global.SLYahooDuplex.EmailPopup)
        Me.btnLogout = CType(Me.FindName("btnLogout"),Global.System.Windows.Controls.Button)
        Me.pnlFooter = CType(Me.FindName("pnlFooter"),Global.System.Windows.Controls.Grid)
        Me.hlkReportBug = CType(Me.FindName("hlkReportBug"),Global.System.Windows.Controls.HyperlinkButton)
        Me.hlkAboutMe = CType(Me.FindName("hlkAboutMe"),Global.System.Windows.Controls.HyperlinkButton)
        Me.hlkContactMe = CType(Me.FindName("hlkContactMe"),Global.System.Windows.Controls.HyperlinkButton)
    End Sub
End Class
