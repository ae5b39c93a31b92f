' Loads its markup-defined content and adds no behavior of its own.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class LoginBG
    Inherits UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
