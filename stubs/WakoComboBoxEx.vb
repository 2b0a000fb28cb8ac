' Stand-in for the maker's WakoCombBoxEx library, which can't be had: a ComboBox whose background
' is OnBackColor while it has the focus and OutBackColor otherwise.
Namespace WakoCombBoxEx
    Public Class WakoComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color = Color.LemonChiffon
        Public Property OutBackColor As Color = Color.White

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            Me.BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Me.BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace
