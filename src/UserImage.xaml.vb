' Displays a user's avatar: assigning a user id to Source triggers the change callback, which
' loads the matching image from the avatar service into UserAvatar.
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Media.Animation
Imports System.Windows.Media.Imaging
Imports System.Windows


Partial Public Class UserImage
    Implements System.ComponentModel.INotifyPropertyChanged


#Region "Properties"
    ''' <summary>
    ''' Change callbacks fire only when the value changes, so the default value alone never loads an
    ''' image.
    ''' </summary>
    Public Shared ReadOnly SourceProperty As DependencyProperty = DependencyProperty.RegisterAttached("Source", _
    GetType(String), GetType(UserImage), New PropertyMetadata("http://avatars.example/ySurf.aspx", AddressOf OnPropertyChanged))
    Public Property Source As String
        Get
            Return GetValue(SourceProperty)
        End Get
        Set(value As String)
            SetValue(SourceProperty, value)
        End Set
    End Property

    Private Shared Sub OnPropertyChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim instance As UserImage = d
        ' A new value of 42, for example, requests the image with userid=42 appended to the query.
        instance.UserAvatar.Source = New BitmapImage(New Uri("http://avatars.example/ySurf.aspx?userid=" & e.NewValue))
    End Sub
#End Region


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
