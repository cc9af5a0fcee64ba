''' <summary>
''' Display name of an enum or one of its members
''' </summary>
Public Class DisplayName
    Inherits Attribute

    Private ReadOnly mName As String

    Public Sub New(Name As String)

        mName = Name

    End Sub

    Public Overrides Function ToString() As String

        Return mName

    End Function

End Class
