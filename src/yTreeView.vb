''' <summary>
''' Tree view whose item containers bind IsExpanded and IsSelected two-way to the data item's
''' properties of the same names, so the model and the UI stay in step.
''' </summary>
Public Class yTreeView
    Inherits TreeView
    Protected Overrides Function GetContainerForItemOverride() As System.Windows.DependencyObject
        Dim item As New yTreeViewItem
        Dim bind As Data.Binding = New Data.Binding("IsExpanded")
        bind.Mode = Data.BindingMode.TwoWay
        item.SetBinding(TreeViewItem.IsExpandedProperty, bind)

        Dim bind2 As Data.Binding = New Data.Binding("IsSelected")
        bind2.Mode = Data.BindingMode.TwoWay
        item.SetBinding(TreeViewItem.IsSelectedProperty, bind2)

        Return (item)
    End Function
End Class
Public Class yTreeViewItem
    Inherits TreeViewItem
    ''' <summary>
    ''' Makes nested levels use the same container and bindings; a plain TreeViewItem would create
    ''' unbound children below the first level.
    ''' </summary>
    Protected Overrides Function GetContainerForItemOverride() As System.Windows.DependencyObject
        Dim item As New yTreeViewItem
        Dim bind As Data.Binding = New Data.Binding("IsExpanded")
        bind.Mode = Data.BindingMode.TwoWay
        item.SetBinding(TreeViewItem.IsExpandedProperty, bind)

        Dim bind2 As Data.Binding = New Data.Binding("IsSelected")
        bind2.Mode = Data.BindingMode.TwoWay
        item.SetBinding(TreeViewItem.IsSelectedProperty, bind2)
        Return (item)
    End Function
End Class
