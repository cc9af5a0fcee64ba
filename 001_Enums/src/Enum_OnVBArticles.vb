' Static helpers around the nested OnVBArticles enum, built on the arrays from Enum.GetNames and
' Enum.GetValues, which list members in the same order so a position in one matches the other.
' Conversions turn integers and case-insensitive names into entries, arithmetic and next/previous
' stepping move between members, and boundary functions read the ends or the extremes of those
' arrays. Positions come from IndexValue, which throws for an undefined entry, so NextEntry and
' PrevEntry need a defined member. Attribute lookups read custom attributes off the member's field
' by the attribute class's short name and supply the display names ItemList can use.
Partial Public Class Enum_OnVBArticles

#Region "Wrapper"

    Public Shared Function ItemName(Value As OnVBArticles) As String


        Return Value.ToString

    End Function

    ''' <summary>
    ''' Gives Nothing when Value matches no member, since Enum.GetName does not throw for undefined
    ''' values.
    ''' </summary>
    Public Shared Function ItemName(Value As Integer) As String

        Return [Enum].GetName(GetType(Enum_OnVBArticles.OnVBArticles), Value)

    End Function


    Public Shared Function Entry(Value As Integer) As OnVBArticles

        ' No check is made: an integer that matches no member still becomes an OnVBArticles
        ' carrying that number, so call IsValid first when that matters.
        Return DirectCast(Value, OnVBArticles)

    End Function

    Public Shared Function Entry(Value As String) As OnVBArticles

        Dim result As OnVBArticles = OnVBArticles.Unknown
        Dim names As String()
        Dim name As String

        names = GetNames()
        ' Both sides are lowered, so "ABC" and "abc" find the same member; the match is the
        ' declared spelling, which TryParse then accepts exactly.
        name = (From item In names Where item.ToLower = Value.ToLower Select item).FirstOrDefault()

        If Not String.IsNullOrEmpty(name) Then

            [Enum].TryParse(name, result)

        End If
        ' Unknown when no name matches.
        Return result

    End Function

#End Region

#Region "Operations"

    Public Shared Function AddEntry(Value As OnVBArticles, Term As Integer) As OnVBArticles

        Dim result As OnVBArticles = OnVBArticles.Unknown
        Dim sum As Integer

        sum = CInt(Value) + Term

        ' The sum is returned only when some member has that exact value, e.g. an entry valued 3
        ' plus Term 2 tests 5; gaps or running past either end give Unknown rather than an
        ' undefined enum value.
        If IsValid(sum) Then

            result = DirectCast(sum, OnVBArticles)

        End If

        Return result

    End Function

    Public Shared Function SubtractEntry(Value As OnVBArticles, Term As Integer) As OnVBArticles

        Dim result As OnVBArticles = OnVBArticles.Unknown
        Dim sum As Integer

        ' Negating Term reuses the AddEntry rule, so entry 5 with Term 2 tests 3.
        sum = CInt(Value) + (Term * -1)

        If IsValid(sum) Then

            result = DirectCast(sum, OnVBArticles)

        End If

        Return result

    End Function

#End Region

#Region "Informational"

    Public Shared Function IsValid(Value As OnVBArticles) As Boolean

        Dim index As Integer = -1
        Dim values As OnVBArticles()

        values = GetValues()
        Try

            ' First throws when nothing matches; the empty Catch swallows that, so index stays -1
            ' and the result is False.
            index = (From item In Enumerable.Range(0, values.Count) Where values(item) = Value).First

        Catch ex As Exception
        End Try

        Return index >= 0

    End Function

    Public Shared Function IsValid(Value As Integer) As Boolean

        ' The cast never fails, so any integer is tested against the defined values.
        Return IsValid(DirectCast(Value, OnVBArticles))

    End Function


    '     index position in a zero bases list is from 0 to n - 1
    '     if a consecutive list of numbers is used then the number is not necessary an index
    '     value, unless the first index value is 0

    ''' <summary>
    ''' Find the (first) index for a given value
    ''' </summary>
    ''' <param name="Value">Valid value for entry. See <see cref="OnVBArticles"/></param>
    ''' <returns>
    ''' First index number for <paramref name="Value"/>. If not found a exception is raised
    ''' </returns>
    ''' <exception cref="Exception">
    ''' System.Exception:  {Value}is not valid
    ''' </exception>
    Public Shared Function IndexValue(Value As OnVBArticles) As Integer

        ' The result is a position in GetValues order, which Enum.GetValues sorts by the values'
        ' unsigned magnitude, so with values 10, 20, 30 the entry 20 is at position 1, not 20.
        Dim result As Integer = -1
        Dim values As OnVBArticles()

        values = GetValues()

        Try

            result = (From item In Enumerable.Range(0, values.Length) Where values(item) = Value).First

        Catch ex As Exception

            ' Rewraps the InvalidOperationException from First, so an undefined member surfaces as
            ' System.Exception with the same message.
            Throw New Exception(ex.Message, ex)

        End Try


        Return result

    End Function

    ''' <summary>
    ''' Return valid value which is found in the given index 
    ''' </summary>
    ''' <param name="Value">Index to pull value from</param>
    ''' <returns>Valid value or Unknown if index was beyond bounds</returns>
    Public Shared Function IndexEntry(Value As Integer) As OnVBArticles

        Dim result As OnVBArticles = OnVBArticles.Unknown
        Dim values As OnVBArticles()

        values = GetValues()
        ' Negative or too-large positions fall through to Unknown instead of throwing.
        If Value >= 0 And Value < values.Length Then
            result = values(Value)
        End If
        Return result

    End Function

#End Region

#Region "Values\Names"

    ''' <summary>
    ''' Get names as a string array 
    ''' </summary>
    Public Shared Function GetNames() As String()

        Return [Enum].GetNames(GetType(Enum_OnVBArticles.OnVBArticles))

    End Function

    ''' <summary>
    ''' Get values as a array
    ''' </summary>
    Public Shared Function GetValues() As OnVBArticles()

        ' Same order as GetNames, which ItemList relies on to pair names with values.
        Return DirectCast([Enum].GetValues(GetType(Enum_OnVBArticles.OnVBArticles)), Enum_OnVBArticles.OnVBArticles())

    End Function

#End Region

#Region "Length\Boundaries"

    ''' <summary>
    ''' Get number of enums
    ''' </summary>
    Public Shared Function Length() As Integer

        Dim values As OnVBArticles() = GetValues()
        Return values.Length

    End Function

    ''' <summary>
    ''' Bottom most enum value
    ''' </summary>
    Public Shared Function BottomEntry() As OnVBArticles

        Dim values As OnVBArticles() = GetValues()

        ' Position 0 of the sorted array; this equals MinimumEntry only when no member is
        ' negative, because negatives sort after positives by unsigned order.
        Return values(0)

    End Function

    ''' <summary>
    ''' Top most enum value
    ''' </summary>
    Public Shared Function TopEntry() As OnVBArticles

        Dim values As OnVBArticles() = GetValues()

        Return values(values.Length - 1)

    End Function

    ''' <summary>
    ''' Return maximum enum value
    ''' </summary>
    Public Shared Function MaximumEntry() As OnVBArticles

        Dim values As OnVBArticles() = GetValues()
        ' Max compares the signed enum values, unlike the array order TopEntry uses.
        Dim maxValue As OnVBArticles = (From item In values Select item).Max

        Return maxValue

    End Function

    ''' <summary>
    ''' Get maximum value
    ''' </summary>
    Public Shared Function MaximumValue() As Integer

        Dim values As OnVBArticles() = GetValues()
        Dim maxValue As Integer = (From item In values Select item).Max
        Return maxValue

    End Function

    ''' <summary>
    ''' Get minimum enum value
    ''' </summary>
    Public Shared Function MinimumEntry() As OnVBArticles

        Dim values As OnVBArticles() = GetValues()
        Dim minValue As OnVBArticles = (From item In values Select item).Min

        Return minValue

    End Function

    ''' <summary>
    ''' Get minimum value
    ''' </summary>
    Public Shared Function MinimumValue() As Integer

        Dim values As OnVBArticles() = GetValues()
        Dim minValue As Integer = (From item In values Select item).Min

        Return minValue

    End Function


#End Region

#Region "Next\Prev"

    Public Shared Function NextEntry(Value As OnVBArticles, Circular As Boolean) As OnVBArticles

        ' Position of Unknown, used below to step over it.
        Dim badValue As Integer = IndexValue(OnVBArticles.Unknown)
        Dim nullValue As Integer = Integer.MinValue
        Dim values As OnVBArticles() = GetValues()
        Dim index As Integer

        index = IndexValue(Value) + 1

        ' Past the last position, a circular call wraps to 0; otherwise nullValue marks it, and
        ' that marker also resolves to position 0 below.
        If index >= values.Length Then

            If Circular Then
                index = 0
            Else
                index = nullValue
            End If

        End If

        If index = nullValue Then

            index = 0

        ElseIf index = badValue Then

            ' Landing on Unknown steps once more, so with Unknown at position 0 and Value last, a
            ' circular call goes to 0 and then to 1.
            index += 1

        End If

        Return values(index)

    End Function

    Public Shared Function PrevEntry(Value As OnVBArticles, Circular As Boolean) As OnVBArticles

        Dim badValue As Integer = IndexValue(OnVBArticles.Unknown)
        Dim nullValue As Integer = Integer.MinValue
        Dim values As OnVBArticles() = GetValues()
        Dim index As Integer

        index = IndexValue(Value) - 1

        ' The test is <= 0, so position 0 counts as the start too: from the entry at position 1, a
        ' circular call goes to the last member and a non-circular call returns values(0).
        If index <= 0 Then

            If Circular Then
                index = values.Length - 1
            Else
                index = nullValue
            End If

        End If

        If index = nullValue Then

            index = 0

        ElseIf index = badValue Then

            ' Landing on Unknown steps one further back; position 0 never reaches here because the
            ' check above already caught it.
            index -= 1

        End If

        Return values(index)

    End Function

#End Region
#Region "Custom Attributes"

    Public Shared Function StringAttribute(Value As OnVBArticles, AttributeName As String) As String

        Dim attributes() As Object
        Dim attribute As Object
        Dim result As String = [String].Empty
        Dim fieldInfo As System.Reflection.FieldInfo

        ' The field is looked up by the member's name, so Value must be a defined member; an
        ' undefined number's ToString names no field and GetField gives Nothing.
        fieldInfo = GetType(OnVBArticles).GetField(Value.ToString(), System.Reflection.BindingFlags.[Static] Or System.Reflection.BindingFlags.[Public] Or System.Reflection.BindingFlags.GetField)
        attributes = fieldInfo.GetCustomAttributes(True)
        ' Matches the attribute class's short type name exactly and case-sensitively, so
        ' "DisplayName" finds a class named DisplayName but not one named DisplayNameAttribute;
        ' the first match wins.
        attribute = (From item In attributes Where item.GetType().Name = AttributeName Select item).FirstOrDefault

        If Not IsNothing(attribute) Then
            ' The text is whatever that attribute's ToString returns; a missing attribute leaves
            ' String.Empty.
            result = attribute.ToString
        End If

        Return result

    End Function

    Public Shared Function DateAttribute(Value As OnVBArticles, AttributeName As String) As Date?

        Dim text As String = StringAttribute(Value, AttributeName)

        ' The text is month/day/year whatever the machine's culture; no attribute gives Nothing.
        If String.IsNullOrEmpty(text) Then
            Return Nothing
        End If

        ' Date.Parse raises FormatException for text it cannot read.
        Return Date.Parse(text, Globalization.CultureInfo.InvariantCulture)

    End Function

    Public Shared Function DisplayName(Value As OnVBArticles) As String

        Return StringAttribute(Value, "DisplayName")

    End Function

    Public Shared Function PublicationDate(Value As OnVBArticles) As Date?

        Return DateAttribute(Value, "PublicationDate")

    End Function

#End Region
#Region "Generator"

    Public Shared Function ItemList(IncludeUnknown As Boolean, UseDisplayName As Boolean) As List(Of EnumItem)

        Dim result As New List(Of EnumItem)
        Dim names As String()
        Dim values As OnVBArticles()
        Dim name As String

        names = GetNames()
        values = GetValues()

        ' One index walks both arrays because GetNames and GetValues share their order.
        For index As Integer = 0 To names.Length - 1

            ' Skips the member named unknown in any casing when IncludeUnknown is False.
            If IncludeUnknown = False AndAlso names(index).ToLower = "unknown" Then
                Continue For
            End If

            If UseDisplayName Then

                ' Without a DisplayName attribute this is an empty string, and the item is still
                ' added.
                name = DisplayName(values(index))

                result.Add(New EnumItem() With {
                        .Name = name,
                        .Value = CInt(values(index))
                    })
            Else
                result.Add(New EnumItem() With {
                        .Name = names(index),
                        .Value = CInt(values(index))
                    })
            End If

        Next

        Return result

    End Function

#End Region

End Class
