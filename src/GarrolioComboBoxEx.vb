Namespace GarrolioCombBoxEx
    ''' <summary>A ComboBox whose BackColor is OnBackColor while it has the focus and OutBackColor after.</summary>
    Public Class GarrolioComboBoxEx
        Inherits System.Windows.Forms.ComboBox

        Public Property OnBackColor As System.Drawing.Color
        Public Property OutBackColor As System.Drawing.Color

        Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
            Me.BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
            Me.BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace
