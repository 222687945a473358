Namespace GarrolioTextBoxEx
    ''' <summary>A TextBox whose BackColor is OnBackColor while it has the focus and OutBackColor after.</summary>
    Public Class GarrolioTextBoxEx
        Inherits System.Windows.Forms.TextBox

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
