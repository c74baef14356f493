' Stand-in for the maker's OzUD library, which can't be had here: a NumericUpDown with the
' properties FormOpt's designer sets, raising ValueChanged with OzUD.ValueChangedEventArgs.
Namespace OzUD

    Public Class ValueChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class OzUD
        Inherits NumericUpDown

        Public Enum ENumCulletPosOnEnter
            Head
            Tail
        End Enum

        Public Enum EnumInputType
            Number
        End Enum

        Public Enum ENumValueOnEnter
            None
        End Enum

        ' Value changed, typed, by the arrows or by code.
        Public Shadows Event ValueChanged(ByVal sender As Object, ByVal e As ValueChangedEventArgs)

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent ValueChanged(Me, New ValueChangedEventArgs)
        End Sub

        ' Mono lays the text under the arrows; the text ends where they begin.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Controls.Count = 2 Then Controls(1).Width = Controls(0).Left
        End Sub

        ' Set by the designer and read by nobody.
        Public Property AddButtonColor As Color
        Public Property SubButtonColor As Color
        Public Property SelectionColor As Color
        Public Property AllowKeyInput As Boolean
        Public Property AutoIncrement As Boolean
        Public Property InsertMode As Boolean
        Public Property AutoSizeMode As AutoSizeMode
        Public Property CulletPositionOnEnter As ENumCulletPosOnEnter
        Public Property InputType As EnumInputType
        Public Property ValueOnEnter As ENumValueOnEnter
        Public Property IntDate As Integer
        Public Property IntTime As Integer
        Public Property PaddingZeroLength As Integer
        Public Property Preset As Decimal
    End Class

End Namespace
