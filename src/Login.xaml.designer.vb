Option Strict On
Option Explicit On


'''<summary>
'''Login
'''</summary>
Partial Public Class Login
    Inherits System.Windows.Controls.UserControl
    
    '''<summary>
    '''grid Name Field
    '''</summary>
    Friend WithEvents grid As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''txtUserId Name Field
    '''</summary>
    Friend WithEvents txtUserId As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''txtPassword Name Field
    '''</summary>
    Friend WithEvents txtPassword As Global.System.Windows.Controls.PasswordBox
    
    '''<summary>
    '''chkInvisible Name Field
    '''</summary>
    Friend WithEvents chkInvisible As Global.System.Windows.Controls.CheckBox
    
    '''<summary>
    '''btnLogin Name Field
    '''</summary>
    Friend WithEvents btnLogin As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''btnCancel Name Field
    '''</summary>
    Friend WithEvents btnCancel As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''imgAvatar Name Field
    '''</summary>
    Friend WithEvents imgAvatar As Global.SLYahooDuplex.UserImage
    
    '''<summary>
    '''sbDoLogin Name Field
    '''</summary>
    Friend WithEvents sbDoLogin As Global.System.Windows.Media.Animation.Storyboard
    
    '''<summary>
    '''sbCancelLogin Name Field
    '''</summary>
    Friend WithEvents sbCancelLogin As Global.System.Windows.Media.Animation.Storyboard
    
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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/Login.xaml", Global.System.UriKind.Relative))
        Me.grid = CType(Me.FindName("grid"),Global.System.Windows.Controls.Grid)
        Me.txtUserId = CType(Me.FindName("txtUserId"),Global.System.Windows.Controls.TextBox)
        Me.txtPassword = CType(Me.FindName("txtPassword"),Global.System.Windows.Controls.PasswordBox)
        Me.chkInvisible = CType(Me.FindName("chkInvisible"),Global.System.Windows.Controls.CheckBox)
        Me.btnLogin = CType(Me.FindName("btnLogin"),Global.System.Windows.Controls.Button)
        Me.btnCancel = CType(Me.FindName("btnCancel"),Global.System.Windows.Controls.Button)
        Me.imgAvatar = CType(Me.FindName("imgAvatar"),Global.SLYahooDuplex.UserImage)
        Me.sbDoLogin = CType(Me.FindName("sbDoLogin"),Global.System.Windows.Media.Animation.Storyboard)
        Me.sbCancelLogin = CType(Me.FindName("sbCancelLogin"),Global.System.Windows.Media.Animation.Storyboard)
    End Sub
End Class
