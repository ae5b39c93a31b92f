Option Strict On
Option Explicit On


Partial Public Class UserImage
    Inherits System.Windows.Controls.UserControl
    
    Friend WithEvents Group As System.Windows.Controls.Canvas
    
    Friend WithEvents UserAvatar As System.Windows.Controls.Image
    
    Friend WithEvents Group_0 As System.Windows.Controls.Canvas
    
    Friend WithEvents Path As System.Windows.Shapes.Path
    
    Friend WithEvents Path_1 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_2 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_3 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_4 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_5 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_6 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_7 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_8 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_9 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_10 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_11 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_12 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_13 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_14 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_15 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_16 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_17 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_18 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_19 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_20 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_21 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_22 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_23 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_24 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_25 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_26 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_27 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_28 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_29 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_30 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_31 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_32 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_33 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_34 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_35 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_36 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_37 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_38 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_39 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_40 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_41 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_42 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_43 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_44 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_45 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_46 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_47 As System.Windows.Shapes.Path
    
    Friend WithEvents Path_48 As System.Windows.Shapes.Path
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        System.Windows.Application.LoadComponent(Me, New System.Uri("/SLYahooDuplex;component/CustomControls/Graphics/UserImage.xaml", System.UriKind.Relative))
        Me.Group = CType(Me.FindName("Group"),System.Windows.Controls.Canvas)
        Me.UserAvatar = CType(Me.FindName("UserAvatar"),System.Windows.Controls.Image)
        Me.Group_0 = CType(Me.FindName("Group_0"),System.Windows.Controls.Canvas)
        Me.Path = CType(Me.FindName("Path"),System.Windows.Shapes.Path)
        Me.Path_1 = CType(Me.FindName("Path_1"),System.Windows.Shapes.Path)
        Me.Path_2 = CType(Me.FindName("Path_2"),System.Windows.Shapes.Path)
        Me.Path_3 = CType(Me.FindName("Path_3"),System.Windows.Shapes.Path)
        Me.Path_4 = CType(Me.FindName("Path_4"),System.Windows.Shapes.Path)
        Me.Path_5 = CType(Me.FindName("Path_5"),System.Windows.Shapes.Path)
        Me.Path_6 = CType(Me.FindName("Path_6"),System.Windows.Shapes.Path)
        Me.Path_7 = CType(Me.FindName("Path_7"),System.Windows.Shapes.Path)
        Me.Path_8 = CType(Me.FindName("Path_8"),System.Windows.Shapes.Path)
        Me.Path_9 = CType(Me.FindName("Path_9"),System.Windows.Shapes.Path)
        Me.Path_10 = CType(Me.FindName("Path_10"),System.Windows.Shapes.Path)
        Me.Path_11 = CType(Me.FindName("Path_11"),System.Windows.Shapes.Path)
        Me.Path_12 = CType(Me.FindName("Path_12"),System.Windows.Shapes.Path)
        Me.Path_13 = CType(Me.FindName("Path_13"),System.Windows.Shapes.Path)
        Me.Path_14 = CType(Me.FindName("Path_14"),System.Windows.Shapes.Path)
        Me.Path_15 = CType(Me.FindName("Path_15"),System.Windows.Shapes.Path)
        Me.Path_16 = CType(Me.FindName("Path_16"),System.Windows.Shapes.Path)
        Me.Path_17 = CType(Me.FindName("Path_17"),System.Windows.Shapes.Path)
        Me.Path_18 = CType(Me.FindName("Path_18"),System.Windows.Shapes.Path)
        Me.Path_19 = CType(Me.FindName("Path_19"),System.Windows.Shapes.Path)
        Me.Path_20 = CType(Me.FindName("Path_20"),System.Windows.Shapes.Path)
        Me.Path_21 = CType(Me.FindName("Path_21"),System.Windows.Shapes.Path)
        Me.Path_22 = CType(Me.FindName("Path_22"),System.Windows.Shapes.Path)
        Me.Path_23 = CType(Me.FindName("Path_23"),System.Windows.Shapes.Path)
        Me.Path_24 = CType(Me.FindName("Path_24"),System.Windows.Shapes.Path)
        Me.Path_25 = CType(Me.FindName("Path_25"),System.Windows.Shapes.Path)
        Me.Path_26 = CType(Me.FindName("Path_26"),System.Windows.Shapes.Path)
        Me.Path_27 = CType(Me.FindName("Path_27"),System.Windows.Shapes.Path)
        Me.Path_28 = CType(Me.FindName("Path_28"),System.Windows.Shapes.Path)
        Me.Path_29 = CType(Me.FindName("Path_29"),System.Windows.Shapes.Path)
        Me.Path_30 = CType(Me.FindName("Path_30"),System.Windows.Shapes.Path)
        Me.Path_31 = CType(Me.FindName("Path_31"),System.Windows.Shapes.Path)
        Me.Path_32 = CType(Me.FindName("Path_32"),System.Windows.Shapes.Path)
        Me.Path_33 = CType(Me.FindName("Path_33"),System.Windows.Shapes.Path)
        Me.Path_34 = CType(Me.FindName("Path_34"),System.Windows.Shapes.Path)
        Me.Path_35 = CType(Me.FindName("Path_35"),System.Windows.Shapes.Path)
        Me.Path_36 = CType(Me.FindName("Path_36"),System.Windows.Shapes.Path)
        Me.Path_37 = CType(Me.FindName("Path_37"),System.Windows.Shapes.Path)
        Me.Path_38 = CType(Me.FindName("Path_38"),System.Windows.Shapes.Path)
        Me.Path_39 = CType(Me.FindName("Path_39"),System.Windows.Shapes.Path)
        Me.Path_40 = CType(Me.FindName("Path_40"),System.Windows.Shapes.Path)
        Me.Path_41 = CType(Me.FindName("Path_41"),System.Windows.Shapes.Path)
        Me.Path_42 = CType(Me.FindName("Path_42"),System.Windows.Shapes.Path)
        Me.Path_43 = CType(Me.FindName("Path_43"),System.Windows.Shapes.Path)
        Me.Path_44 = CType(Me.FindName("Path_44"),System.Windows.Shapes.Path)
        Me.Path_45 = CType(Me.FindName("Path_45"),System.Windows.Shapes.Path)
        Me.Path_46 = CType(Me.FindName("Path_46"),System.Windows.Shapes.Path)
        Me.Path_47 = CType(Me.FindName("Path_47"),System.Windows.Shapes.Path)
        Me.Path_48 = CType(Me.FindName("Path_48"),System.Windows.Shapes.Path)
    End Sub
End Class
