' Turns a true/false online flag into a green or gray brush for bindings; it only works one way,
' since converting a brush back throws.
Namespace DataConverters
Partial Public Class OnlineStatusConverter
    Implements System.Windows.Data.IValueConverter

    ''' <summary>
    ''' A buddy's IsOnline flag becomes the brush for the buddy's name: green online, gray not.
    ''' </summary>
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' CBool maps Nothing to False, so a missing flag shows gray; each call makes a new brush.
        If CBool(value) Then
            Return New SolidColorBrush(Colors.Green)
        End If
        Return New SolidColorBrush(Colors.Gray)
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException("This should not be called. NotImplementedException")
    End Function
End Class
End Namespace
