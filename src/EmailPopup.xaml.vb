' Implements a contact form whose five text properties start out holding placeholder strings,
' which are also their dependency-property defaults. Focus handlers blank a placeholder when its
' box is entered and restore it when the box is left empty. The submit handler treats any field
' still holding its placeholder as unfilled. Cancel and close share one handler that either
' dismisses a validation message or raises ClosePopup.
Imports System.Windows
Imports System.Windows.Controls
Partial Public Class EmailPopup
    Inherits UserControl
    Public Delegate Sub SendEmailEventHandler(ByVal wnd As EmailPopup)
    Public Event SendEmail As SendEmailEventHandler
    Public Delegate Sub ClosePopupEventHandler()
    Public Event ClosePopup As ClosePopupEventHandler
#Region "Dependency Properties Registration"
    ''' <summary>
    ''' Each default doubles as placeholder text and must match the strings compared in
    ''' btnSubmit_Click, TextBox_GotFocus and TextBox_LostFocus exactly, or a placeholder would
    ''' count as real input.
    ''' </summary>
    Public Shared ReadOnly TitleProperty As DependencyProperty = _
            DependencyProperty.RegisterAttached("Title", GetType(String), _
            GetType(EmailPopup), New PropertyMetadata("Send Email to Auther", AddressOf OnPropertyChanged))
    Public Shared ReadOnly SubjectProperty As DependencyProperty = _
            DependencyProperty.RegisterAttached("Subject", GetType(String), _
            GetType(EmailPopup), New PropertyMetadata("Subject....", AddressOf OnPropertyChanged))
    Public Shared ReadOnly UserNameProperty As DependencyProperty = _
            DependencyProperty.RegisterAttached("UserName", GetType(String), _
            GetType(EmailPopup), New PropertyMetadata("Your Name....", AddressOf OnPropertyChanged))
    Public Shared ReadOnly UserEmailProperty As DependencyProperty = _
            DependencyProperty.RegisterAttached("UserEmail", GetType(String), _
            GetType(EmailPopup), New PropertyMetadata("Your Email Address....", AddressOf OnPropertyChanged))
    Public Shared ReadOnly MessageBodyProperty As DependencyProperty = _
            DependencyProperty.RegisterAttached("MessageBody", GetType(String), _
            GetType(EmailPopup), New PropertyMetadata("Message....", AddressOf OnPropertyChanged))
#End Region
#Region "Properties"
    Public Property Title() As String
        Get
            Return CStr(GetValue(TitleProperty))
        End Get
        Set(ByVal value As String)
            SetValue(TitleProperty, value)
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return CStr(GetValue(SubjectProperty))
        End Get
        Set(ByVal value As String)
            SetValue(SubjectProperty, value)
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return CStr(GetValue(UserNameProperty))
        End Get
        Set(ByVal value As String)
            SetValue(UserNameProperty, value)
        End Set
    End Property
    Public Property UserEmail() As String
        Get
            Return CStr(GetValue(UserEmailProperty))
        End Get
        Set(ByVal value As String)
            SetValue(UserEmailProperty, value)
        End Set
    End Property
    Public Property MessageBody() As String
        Get
            Return CStr(GetValue(MessageBodyProperty))
        End Get
        Set(ByVal value As String)
            SetValue(MessageBodyProperty, value)
        End Set
    End Property
#End Region

    Private Shared Sub OnPropertyChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Makes the control its own data source, so bindings in its markup resolve against the
        ' properties above.
        Me.DataContext = Me
        ' Add custom code after the InitializeComponent() call.
        AddHandler btnSubmit.Click, AddressOf btnSubmit_Click
        AddHandler btnCancel.Click, AddressOf btnCancel_Click
        ' The close button reuses the cancel logic, so both behave the same while a validation
        ' message is showing.
        AddHandler btnClose.Click, AddressOf btnCancel_Click
        pnlMessage.Visibility = Windows.Visibility.Collapsed
    End Sub
    Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ' A field counts as unfilled only while it holds its exact placeholder; for example,
        ' Subject left at "Subject...." shows the mandatory-fields message even if the other three
        ' are typed.
        If Subject = "Subject...." Or UserName = "Your Name...." Or UserEmail = "Your Email Address...." Or MessageBody = "Message...." Then
            lblMessage.Text = "All fields are mandatory, Please fill them."
            pnlMessage.Visibility = Windows.Visibility.Visible
            ' Clearing the signature marks the error state that btnCancel_Click checks to decide
            ' whether to close.
            lblName.Text = ""
        Else
            lblMessage.Text = "Thank you for contacting me. Really appriciate your time and soon I'll get back to you."
            lblName.Text = "-Alex"
            ' Handlers receive the control itself and read the four field properties from it.
            RaiseEvent SendEmail(Me)
            pnlMessage.Visibility = Windows.Visibility.Visible
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        pnlMessage.Visibility = Windows.Visibility.Collapsed
        ' After a validation error the signature is empty, so this click only hides the message
        ' and restores the signature, leaving the popup open; a later click raises ClosePopup.
        If lblName.Text = "" Then lblName.Text = "-Alex" : Exit Sub
        RaiseEvent ClosePopup()
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        ' Only the four placeholder strings are cleared, so typed text survives when the box
        ' regains focus.
        If txt.Text = "Subject...." Or txt.Text = "Your Name...." Or txt.Text = "Your Email Address...." Or txt.Text = "Message...." Then
            txt.Text = ""
        End If
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim fe As FrameworkElement = CType(sender, FrameworkElement)
        ' Dispatches on the element name, so a text box renamed in markup would no longer get its
        ' placeholder restored.
        Select Case fe.Name
            Case "txtSubject"
                If Subject = "" Then Subject = "Subject...."
            Case "txtUsername"
                If UserName = "" Then UserName = "Your Name...."
            Case "txtUseremail"
                If UserEmail = "" Then UserEmail = "Your Email Address...."
            Case "txtMessage"
                If MessageBody = "" Then MessageBody = "Message...."
        End Select
    End Sub
End Class
