''' <summary>
''' Enumeration for On VB Articles
''' </summary>
Partial Public Class Enum_OnVBArticles


#Region "Enumeration"

    <DisplayName("On VB Articles")> _
    Public Enum OnVBArticles
        Unknown
        <DisplayName("Win 32 API Calls")> _
        <PublicationDate("4/20/2010")> _
        Win32APICalls = 20
        <DisplayName("Word As Report Writer For Silverlight 4")> _
        <PublicationDate("5/24/2010")> _
        WordAsReportWriterForSilverlight4 = 21
        <DisplayName("What's New In Visual Basic")> _
        <PublicationDate("06/01/2010")> _
        WhatsNewInVisualBasic = 22
        <DisplayName("ALM: Backup On Build - Part 1")> _
        <PublicationDate("06/15/2010")> _
        ALM_BackupOnBuildPart1 = 23
        <DisplayName("ALM: Backup On Build - Part 2")> _
        <PublicationDate("06/16/2010")> _
        ALM_BackupOnBuildPart2 = 24
        <DisplayName("Experiencing C# From a VB Developer's Perspective")> _
        <PublicationDate("06/23/2010")> _
        CSharpFromVBDeveloperPerspective = 25
        <DisplayName("When Hexadecimal Is Just Not Enough")> _
        <PublicationDate("07/20/2010")> _
        WhenHexadecimalIsJustNotEnough = 26
        <DisplayName("How To Get Oriented With A New Database")> _
        <PublicationDate("08/02/2010")> _
        HowToGetOrientedWithANewDatabase = 27
        <DisplayName("How to Validate Forms with ASP.Net MVC 2 Data Annotations")> _
        <PublicationDate("9/01/2010")> _
        HowToValidateFormsWithASPNETMVC2DataAnnotations = 28

    End Enum

#End Region

End Class
