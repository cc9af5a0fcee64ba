''' <summary>
''' Name and value of one enum member, for binding to a list control
''' </summary>
Public Class EnumItem

    Public Property Name As String

    Public Property Value As Integer

End Class
