''' <summary>
''' Exercises the Enum_OnVBArticles helper against the OnVBArticles enum, whose member values the
''' assertions pin down. Unknown is 0, then nine articles run from Win32APICalls at 20 to the last
''' at 28, with 21 to 24 taken by WordAsReportWriterForSilverlight4, WhatsNewInVisualBasic and the
''' two backup parts. Each fact checks one group of helpers: conversion, arithmetic, validity and
''' positions, listing and bounds, stepping, attributes and item lists. Most inputs that match no
''' member come back as Unknown or Nothing, but IndexValue throws.
''' </summary>
Public Class Enum_OnVBArticlesTests

    Private Const LastArticle As OnVBArticles = OnVBArticles.HowToValidateFormsWithASPNETMVC2DataAnnotations

    <Fact>
    Public Sub ConvertsBetweenNamesValuesAndEntries()

        Assert.Equal("Win32APICalls", Enum_OnVBArticles.ItemName(OnVBArticles.Win32APICalls))
        ' 24 is a member value, so its name comes back; 5 matches no member and gives Nothing.
        Assert.Equal("ALM_BackupOnBuildPart2", Enum_OnVBArticles.ItemName(24))
        Assert.Null(Enum_OnVBArticles.ItemName(5))
        Assert.Equal(OnVBArticles.WordAsReportWriterForSilverlight4, Enum_OnVBArticles.Entry(21))
        ' Name lookup ignores case, and a name that matches no member falls back to Unknown.
        Assert.Equal(OnVBArticles.WhatsNewInVisualBasic, Enum_OnVBArticles.Entry("whatsnewinvisualbasic"))
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.Entry("NoSuchArticle"))

    End Sub

    <Fact>
    Public Sub AddsAndSubtractsToUnknownWhereNoMemberMatches()

        ' 20 + 3 = 23 lands on ALM_BackupOnBuildPart1, while 20 + 9 = 29 is above the top value of
        ' 28 and so gives Unknown.
        Assert.Equal(OnVBArticles.ALM_BackupOnBuildPart1, Enum_OnVBArticles.AddEntry(OnVBArticles.Win32APICalls, 3))
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.AddEntry(OnVBArticles.Win32APICalls, 9))
        Assert.Equal(OnVBArticles.WhatsNewInVisualBasic, Enum_OnVBArticles.SubtractEntry(OnVBArticles.ALM_BackupOnBuildPart1, 1))
        ' 20 - 1 = 19 falls between Unknown and the first article, so it gives Unknown rather than
        ' the nearest member.
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.SubtractEntry(OnVBArticles.Win32APICalls, 1))

    End Sub

    <Fact>
    Public Sub ChecksValidityAndPositions()

        Assert.False(Enum_OnVBArticles.IsValid(5))
        Assert.True(Enum_OnVBArticles.IsValid(OnVBArticles.Unknown))
        ' Positions count from 0 in value order with Unknown at 0, so Win32APICalls is 1 and the
        ' last article is 9.
        Assert.Equal(1, Enum_OnVBArticles.IndexValue(OnVBArticles.Win32APICalls))
        Assert.Equal(9, Enum_OnVBArticles.IndexValue(LastArticle))
        ' Entry(5) yields a value that is no member, and IndexValue rejects it with an exception
        ' instead of returning a position.
        Assert.Throws(Of Exception)(Function() Enum_OnVBArticles.IndexValue(Enum_OnVBArticles.Entry(5)))
        ' Index 3 counts Unknown, then 20, 21 and 22, landing on WhatsNewInVisualBasic; an index
        ' past the 10 members gives Unknown.
        Assert.Equal(OnVBArticles.WhatsNewInVisualBasic, Enum_OnVBArticles.IndexEntry(3))
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.IndexEntry(40))

    End Sub

    <Fact>
    Public Sub ListsMembersAndBoundsInValueOrder()

        Assert.Equal(10, Enum_OnVBArticles.Length)
        ' Matching a sorted copy shows GetValues is already ascending, and GetNames follows that
        ' same order.
        Assert.Equal(Enum_OnVBArticles.GetValues.OrderBy(Function(item) item).ToArray, Enum_OnVBArticles.GetValues)
        Assert.Equal(Enum_OnVBArticles.GetValues.Select(Function(item) item.ToString).ToArray, Enum_OnVBArticles.GetNames)
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.BottomEntry)
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.MinimumEntry)
        Assert.Equal(LastArticle, Enum_OnVBArticles.TopEntry)
        Assert.Equal(LastArticle, Enum_OnVBArticles.MaximumEntry)
        Assert.Equal(28, Enum_OnVBArticles.MaximumValue)
        Assert.Equal(0, Enum_OnVBArticles.MinimumValue)

    End Sub

    <Fact>
    Public Sub StepsToNextAndPreviousEntries()

        ' With the flag True, stepping wraps past either end and skips Unknown; with False, it
        ' runs off the end to Unknown, and Unknown sits just before Win32APICalls.
        Assert.Equal(OnVBArticles.Win32APICalls, Enum_OnVBArticles.NextEntry(LastArticle, True))
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.NextEntry(LastArticle, False))
        Assert.Equal(OnVBArticles.Win32APICalls, Enum_OnVBArticles.NextEntry(OnVBArticles.Unknown, False))
        Assert.Equal(LastArticle, Enum_OnVBArticles.PrevEntry(OnVBArticles.Win32APICalls, True))
        Assert.Equal(OnVBArticles.Unknown, Enum_OnVBArticles.PrevEntry(OnVBArticles.Win32APICalls, False))
        Assert.Equal(OnVBArticles.WordAsReportWriterForSilverlight4, Enum_OnVBArticles.PrevEntry(OnVBArticles.WhatsNewInVisualBasic, False))

    End Sub

    <Fact>
    Public Sub ReadsDisplayNamesAndPublicationDates()

        ' The culture belongs to the test thread, so it is saved here and restored in Finally
        ' whatever the assertions do.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture

        Assert.Equal("What's New In Visual Basic", Enum_OnVBArticles.DisplayName(OnVBArticles.WhatsNewInVisualBasic))
        Assert.Equal(String.Empty, Enum_OnVBArticles.DisplayName(OnVBArticles.Unknown))
        Assert.Equal(String.Empty, Enum_OnVBArticles.StringAttribute(OnVBArticles.Win32APICalls, "displayname"))
        ' Publication dates come back as a nullable Date, which is Nothing for Unknown.
        Assert.Null(Enum_OnVBArticles.PublicationDate(OnVBArticles.Unknown))
        Try
            ' en-US and de-DE order day and month differently, so the same dates under both show
            ' that the parse does not follow the thread culture.
            For Each name As String In {"en-US", "de-DE"}
                Thread.CurrentThread.CurrentCulture = New CultureInfo(name)
                Assert.Equal(New Date(2010, 4, 20), Enum_OnVBArticles.PublicationDate(OnVBArticles.Win32APICalls).Value)
                Assert.Equal(New Date(2010, 9, 1), Enum_OnVBArticles.PublicationDate(LastArticle).Value)
            Next
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try

    End Sub

    <Fact>
    Public Sub BuildsItemListsByNameOrDisplayName()

        ' The first flag decides whether Unknown is included (10 items against 9), and the second
        ' whether display names replace member names.
        Dim articles As List(Of EnumItem) = Enum_OnVBArticles.ItemList(False, True)
        Dim all As List(Of EnumItem) = Enum_OnVBArticles.ItemList(True, False)

        Assert.Equal(9, articles.Count)
        ' The list keeps value order: Win32APICalls at 20 comes first, even though "What's New In
        ' Visual Basic" would sort before it by name.
        Assert.Equal("Win 32 API Calls", articles(0).Name)
        Assert.Equal(20, articles(0).Value)
        Assert.Equal(10, all.Count)
        Assert.Equal("Unknown", all(0).Name)
        Assert.Equal(0, all(0).Value)

    End Sub

End Class
