''' <summary>
''' Publication date of an enum member, written as month/day/year
''' </summary>
Public Class PublicationDate
    Inherits Attribute

    Private ReadOnly mDate As String

    Public Sub New(PublishedOn As String)

        mDate = PublishedOn

    End Sub

    Public Overrides Function ToString() As String

        Return mDate

    End Function

End Class
