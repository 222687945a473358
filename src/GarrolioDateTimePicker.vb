Namespace GarrolioDateTimePicker
    ''' <summary>
    ''' A DateTimePicker that can be blank: Value = Nothing leaves it empty with Text "", and setting a
    ''' date, or the user opening the calendar to pick one, shows it again in its CustomFormat.
    ''' </summary>
    Public Class GarrolioDateTimePicker
        Inherits System.Windows.Forms.DateTimePicker

        Private blnBlank As Boolean = False
        Private strFormat As String

        Public Shadows Property Value As Date
            Get
                If blnBlank Then Return Nothing
                Return MyBase.Value
            End Get
            Set(ByVal value As Date)
                If value = Nothing Then
                    If Not blnBlank Then strFormat = MyBase.CustomFormat
                    blnBlank = True
                    MyBase.CustomFormat = " "
                    Me.Invalidate()
                Else
                    End_Blank()
                    MyBase.Value = value
                End If
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If blnBlank Then Return ""
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

        Private Sub End_Blank()
            If blnBlank Then
                blnBlank = False
                MyBase.CustomFormat = strFormat
                Me.Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal eventargs As System.EventArgs)
            End_Blank()
            MyBase.OnValueChanged(eventargs)
        End Sub

        ' Opening the calendar to pick a date ends the blank state too, so that picking the date the
        ' picker already holds, which raises no ValueChanged, still shows it.
        Private Sub GarrolioDateTimePicker_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DropDown
            End_Blank()
        End Sub
    End Class
End Namespace
