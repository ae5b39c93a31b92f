Option Strict On
Option Explicit On


'''<summary>
'''EmailPopup
'''</summary>
Partial Public Class EmailPopup
    Inherits System.Windows.Controls.UserControl
    
    '''<summary>
    '''LayoutRoot Name Field
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''txtSubject Name Field
    '''</summary>
    Friend WithEvents txtSubject As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''txtUsername Name Field
    '''</summary>
    Friend WithEvents txtUsername As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''txtUseremail Name Field
    '''</summary>
    Friend WithEvents txtUseremail As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''txtMessage Name Field
    '''</summary>
    Friend WithEvents txtMessage As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''btnSubmit Name Field
    '''</summary>
    Friend WithEvents btnSubmit As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''btnCancel Name Field
    '''</summary>
    Friend WithEvents btnCancel As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''pnlMessage Name Field
    '''</summary>
    Friend WithEvents pnlMessage As Global.System.Windows.Controls.Border
    
    '''<summary>
    '''lblMessage Name Field
    '''</summary>
    Friend WithEvents lblMessage As Global.System.Windows.Controls.TextBlock
    
    '''<summary>
    '''lblName Name Field
    '''</summary>
    Friend WithEvents lblName As Global.System.Windows.Controls.TextBlock
    
    '''<summary>
    '''btnClose Name Field
    '''</summary>
    Friend WithEvents btnClose As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''Path Name Field
    '''</summary>
    Friend WithEvents Path As Global.System.Windows.Shapes.Path
    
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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/CustomControls/EmailPopup.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),Global.System.Windows.Controls.Grid)
        Me.txtSubject = CType(Me.FindName("txtSubject"),Global.System.Windows.Controls.TextBox)
        Me.txtUsername = CType(Me.FindName("txtUsername"),Global.System.Windows.Controls.TextBox)
        Me.txtUseremail = CType(Me.FindName("txtUseremail"),Global.System.Windows.Controls.TextBox)
        Me.txtMessage = CType(Me.FindName("txtMessage"),Global.System.Windows.Controls.TextBox)
        Me.btnSubmit = CType(Me.FindName("btnSubmit"),Global.System.Windows.Controls.Button)
        Me.btnCancel = CType(Me.FindName("btnCancel"),Global.System.Windows.Controls.Button)
        Me.pnlMessage = CType(Me.FindName("pnlMessage"),Global.System.Windows.Controls.Border)
        Me.lblMessage = CType(Me.FindName("lblMessage"),Global.System.Windows.Controls.TextBlock)
        Me.lblName = CType(Me.FindName("lblName"),Global.System.Windows.Controls.TextBlock)
        Me.btnClose = CType(Me.FindName("btnClose"),Global.System.Windows.Controls.Button)
        Me.Path = CType(Me.FindName("Path"),Global.System.Windows.Shapes.Path)
    End Sub
End Class
