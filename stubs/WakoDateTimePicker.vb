' Stand-in for the maker's WakoDateTimePicker control library (not to be had here): a
' DateTimePicker whose Value is an Object. Nothing shows a blank box whose Text is "";
' a Date shows that date, and a date the user picks becomes the Value.
Namespace WakoDateTimePicker
    Public Class WakoDateTimePicker
        Inherits DateTimePicker

        Private mValue As Object
        Private mFormat As DateTimePickerFormat = DateTimePickerFormat.Short
        Private blnSetting As Boolean

        Public Sub New()
            Me.Value = Nothing
        End Sub

        Public Shadows Property Format As DateTimePickerFormat
            Get
                Return mFormat
            End Get
            Set(ByVal value As DateTimePickerFormat)
                mFormat = value
                If mValue IsNot Nothing Then MyBase.Format = value
            End Set
        End Property

        Public Shadows Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                blnSetting = True
                If value Is Nothing Then
                    mValue = Nothing
                    MyBase.Format = DateTimePickerFormat.Custom
                    CustomFormat = " "
                Else
                    mValue = CDate(value)
                    MyBase.Value = mValue
                    MyBase.Format = mFormat
                End If
                blnSetting = False
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If mValue Is Nothing Then Return ""
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If Not blnSetting Then Me.Value = MyBase.Value.Date
            MyBase.OnValueChanged(e)
        End Sub

        ' Opening the calendar on a blank box fills it with the calendar's date; another pick changes it.
        Private Sub Picker_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DropDown
            If mValue Is Nothing Then Me.Value = MyBase.Value.Date
        End Sub
    End Class
End Namespace
