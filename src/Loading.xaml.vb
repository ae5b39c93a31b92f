' Loading indicator that starts its sbSearching storyboard on construction.
Imports System.Windows.Controls

Partial Public Class Loading
    Inherits UserControl

    Public Sub New()
        InitializeComponent()
        sbSearching.Begin()

    End Sub

End Class
