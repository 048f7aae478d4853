' Stand-in for the ElbeVio numeric up/down control library, which is not in the repository and
' that no registry serves. It holds only the members that DradaTro's Form1 uses and hands the
' up/down work (buttons, typing, Minimum..Maximum, Increment) on to Windows Forms' NumericUpDown.
' Designer-set properties that nothing reads only hold their value.
Public Class ElbeVio
    Inherits NumericUpDown

    Public Enum ENumCulletPosOnEnter
        ALL
    End Enum

    Public Enum EnumInputType
        Numeric
    End Enum

    Public Enum ENumValueOnEnter
        DIRECT_INPUT
    End Enum

    ' Raised on every change of Value, the designer's own settings included.
    Public Shadows Event ValueChanged(ByVal sender As Object, ByVal e As ValueChangedEventArgs)

    Public Property AddButtonColor As Color
    Public Property SubButtonColor As Color
    Public Property SelectionColor As Color
    Public Property AllowKeyInput As Boolean
    Public Property AutoIncrement As Boolean
    Public Property InsertMode As Boolean
    Public Property IntDate As Integer
    Public Property IntTime As Integer
    Public Property PaddingZeroLength As Integer
    Public Property Preset As Decimal
    Public Property InputType As EnumInputType
    Public Property CulletPositionOnEnter As ENumCulletPosOnEnter
    Public Property ValueOnEnter As ENumValueOnEnter

    Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
        MyBase.OnValueChanged(e)
        RaiseEvent ValueChanged(Me, New ValueChangedEventArgs())
    End Sub
End Class

Public Class ValueChangedEventArgs
    Inherits EventArgs
End Class
