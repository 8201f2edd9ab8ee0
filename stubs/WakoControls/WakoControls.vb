' Stand-in for the maker's control library (WakoCombBoxEx, WakoTextBoxEx, WakoDateTimePicker),
' which can't be had here: only the members that the program calls.

Namespace WakoCombBoxEx
    ''' <summary>A combo box whose back colour shows whether it has the focus.</summary>
    Public Class WakoComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As System.Drawing.Color = System.Drawing.Color.LemonChiffon
        Public Property OutBackColor As System.Drawing.Color = System.Drawing.Color.White

        Protected Overrides Sub OnEnter(e As EventArgs)
            BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace WakoTextBoxEx
    ''' <summary>A text box whose back colour shows whether it has the focus.</summary>
    Public Class WakoTextBoxEx
        Inherits TextBox

        Public Property OnBackColor As System.Drawing.Color = System.Drawing.Color.LemonChiffon
        Public Property OutBackColor As System.Drawing.Color = System.Drawing.Color.White

        Protected Overrides Sub OnEnter(e As EventArgs)
            BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace WakoDateTimePicker
    ''' <summary>A date picker that can hold no date: Value = Nothing leaves it blank, with empty Text.</summary>
    Public Class WakoDateTimePicker
        Inherits DateTimePicker

        Private blnNoDate As Boolean = False
        Public Shadows Property Value As Date
            Get
                If blnNoDate Then Return Nothing
                Return MyBase.Value
            End Get
            Set(value As Date)
                If value = Nothing Then
                    blnNoDate = True
                    MyBase.CustomFormat = " "
                    MyBase.Format = DateTimePickerFormat.Custom
                Else
                    blnNoDate = False
                    MyBase.Format = DateTimePickerFormat.Short
                    MyBase.Value = value
                End If
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If blnNoDate Then Return ""
                Return MyBase.Value.ToString("d")
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        ' Opening the calendar ends the blank state, so the date then picked shows.
        Private Sub WakoDateTimePicker_DropDown(sender As Object, e As EventArgs) Handles MyBase.DropDown
            If blnNoDate Then
                blnNoDate = False
                MyBase.Format = DateTimePickerFormat.Short
            End If
        End Sub
    End Class
End Namespace
