' Form1 runs a fixed series of numbered calls on the shared members of Enum_OnVBArticles and
' writes each result, prefixed by its example label, into ListBox1. Each example is preceded by an
' empty list entry that serves as a visual separator. Example 24 also binds ComboBox1 to the same
' list of EnumItem objects that it prints. ComboBox1 therefore has nothing to select until Button1
' has been clicked at least once, and after that its handler echoes the chosen item into
' lblSelected.
Imports Enums

Public Class Form1

    ''' <summary>
    ''' Every click appends another full set of examples below the previous ones, because ListBox1
    ''' is never cleared, and the handler rebinds ComboBox1 each time.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' ** OnVBArticles **

        ' Proper Code
        ListBox1.Items.Add("Example 01: " & Enum_OnVBArticles.ItemName _
                                                           (Enum_OnVBArticles.OnVBArticles.WordAsReportWriterForSilverlight4))

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ' Unlike Example 01, this call passes the plain number 24 rather than a member of
        ' OnVBArticles.
        ListBox1.Items.Add("Example 02: " & Enum_OnVBArticles.ItemName(24))

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 03: " & _
                           Enum_OnVBArticles.AddEntry(Enum_OnVBArticles.OnVBArticles.WhatsNewInVisualBasic, 1).ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 04: " & _
                           Enum_OnVBArticles.SubtractEntry _
                           (Enum_OnVBArticles.OnVBArticles.WordAsReportWriterForSilverlight4, 1).ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ' Examples 05 and 06 apply the same one-step operation to several different members, and
        ' each call is listed on its own line under the same label.
        ListBox1.Items.Add("Example 05: " & _
                           Enum_OnVBArticles.AddEntry _
                           (Enum_OnVBArticles.OnVBArticles.ALM_BackupOnBuildPart1, 1).ToString)
        ListBox1.Items.Add("Example 05: " & _
                           Enum_OnVBArticles.AddEntry _
                           (Enum_OnVBArticles.OnVBArticles.HowToValidateFormsWithASPNETMVC2DataAnnotations, 1).ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 06: " & _
                           Enum_OnVBArticles.SubtractEntry _
                           (Enum_OnVBArticles.OnVBArticles.ALM_BackupOnBuildPart2, 1).ToString)
        ListBox1.Items.Add("Example 06: " & _
                           Enum_OnVBArticles.SubtractEntry _
                           (Enum_OnVBArticles.OnVBArticles.CSharpFromVBDeveloperPerspective, 1).ToString)
        ListBox1.Items.Add("Example 06: " & _
                           Enum_OnVBArticles.SubtractEntry _
                           (Enum_OnVBArticles.OnVBArticles.Win32APICalls, 1).ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 07: " & Enum_OnVBArticles.IndexValue _
                           (Enum_OnVBArticles.OnVBArticles.WhenHexadecimalIsJustNotEnough).ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ' Positions 1, 3 and 40 are passed to IndexEntry, giving three separate results under the
        ' Example 08 label.
        ListBox1.Items.Add("Example 08: " & Enum_OnVBArticles.IndexEntry _
                           (1).ToString)
        ListBox1.Items.Add("Example 08: " & Enum_OnVBArticles.IndexEntry _
                           (3).ToString)
        ListBox1.Items.Add("Example 08: " & Enum_OnVBArticles.IndexEntry _
                           (40).ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ' CStr on an enum value produces its underlying number rather than its name, so this loop
        ' lists numbers, while Example 10 below lists the names.
        For Each Enum_Item As Enum_OnVBArticles.OnVBArticles In Enum_OnVBArticles.GetValues
            ListBox1.Items.Add("Example 09: " & _
                               CStr(Enum_Item))
        Next

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ' GetNames yields plain strings, so they are appended without any conversion.
        For Each Enum_Item As String In Enum_OnVBArticles.GetNames
            ListBox1.Items.Add("Example 10: " & _
                               Enum_Item)
        Next

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 11: " & _
                           Enum_OnVBArticles.Length.ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 12: " & _
                           Enum_OnVBArticles.BottomEntry.ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 13: " & _
                           Enum_OnVBArticles.TopEntry.ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 14: " & _
                           Enum_OnVBArticles.MaximumEntry.ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 15: " & _
                           Enum_OnVBArticles.MaximumValue.ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 16: " & _
                           Enum_OnVBArticles.MinimumEntry.ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 17: " & _
                           Enum_OnVBArticles.MinimumValue.ToString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ' Examples 18 to 23 step forward or backward from a given member, and each call passes a
        ' Boolean as the second argument.
        ListBox1.Items.Add("Example 18: " & _
                           Enum_OnVBArticles.NextEntry _
                           (Enum_OnVBArticles.OnVBArticles.CSharpFromVBDeveloperPerspective, True).ToString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 19: " & _
                           Enum_OnVBArticles.NextEntry _
                           (Enum_OnVBArticles.OnVBArticles.HowToValidateFormsWithASPNETMVC2DataAnnotations, True).ToString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ' This call uses the same member as Example 19 and differs only in the Boolean argument,
        ' so the two lines show what that flag changes.
        ListBox1.Items.Add("Example 20: " & _
                           Enum_OnVBArticles.NextEntry _
                           (Enum_OnVBArticles.OnVBArticles.HowToValidateFormsWithASPNETMVC2DataAnnotations, False).ToString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 21: " & _
                           Enum_OnVBArticles.PrevEntry(Enum_OnVBArticles.OnVBArticles.HowToGetOrientedWithANewDatabase, True).ToString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 22: " & _
                           Enum_OnVBArticles.PrevEntry(Enum_OnVBArticles.OnVBArticles.Win32APICalls, True).ToString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 23: " & _
                           Enum_OnVBArticles.PrevEntry(Enum_OnVBArticles.OnVBArticles.Win32APICalls, False).ToString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)

        ' The same eItems object is both enumerated as EnumItem values and assigned to
        ' ComboBox1.DataSource. WinForms accepts only an IList or IListSource there, so the
        ' returned collection must satisfy both uses.
        Dim eItems = Enum_OnVBArticles.ItemList(False, True)

        For Each item As EnumItem In eItems
            ListBox1.Items.Add("Example 24: " & _
                               String.Format("Name = {0}, Value = {1}", item.Name, item.Value))
        Next
        ' Assigning DataSource to a non-empty list selects its first entry, which can raise
        ' SelectedIndexChanged before DisplayMember and ValueMember are set. The handler reads
        ' Name and Value directly from the item, so this order does not affect its output.
        ComboBox1.DataSource = eItems
        ' The strings "Name" and "Value" are matched against EnumItem property names at run time.
        ' If those properties are renamed, the binding breaks without any compile-time error.
        ComboBox1.DisplayMember = "Name"
        ComboBox1.ValueMember = "Value"

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 25: " & _
                           Enum_OnVBArticles.DisplayName(Enum_OnVBArticles.OnVBArticles.Win32APICalls))

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 26: " & _
                           Enum_OnVBArticles.DisplayName(Enum_OnVBArticles.OnVBArticles.ALM_BackupOnBuildPart2))

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 27: " & _
                           Enum_OnVBArticles.DisplayName(Enum_OnVBArticles.OnVBArticles.HowToValidateFormsWithASPNETMVC2DataAnnotations))

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ' Examples 28 to 30 read .Value before calling ToShortDateString, so PublicationDate must
        ' return a date for each of the three members shown.
        ListBox1.Items.Add("Example 28: " & _
                           Enum_OnVBArticles.PublicationDate(Enum_OnVBArticles.OnVBArticles.Win32APICalls).Value.ToShortDateString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 29: " & _
                           Enum_OnVBArticles.PublicationDate(Enum_OnVBArticles.OnVBArticles.ALM_BackupOnBuildPart2).Value.ToShortDateString)

        ' PROPER CODE
        ListBox1.Items.Add(String.Empty)
        ListBox1.Items.Add("Example 30: " & _
                           Enum_OnVBArticles.PublicationDate(Enum_OnVBArticles.OnVBArticles.HowToValidateFormsWithASPNETMVC2DataAnnotations).Value.ToShortDateString)

        ' Proper Code
        ListBox1.Items.Add(String.Empty)

    End Sub

    ''' <summary>
    ''' This handler is meaningful only after Button1_Click has bound ComboBox1 to EnumItem objects.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' CType requires the selected item to be an EnumItem, which holds only while ComboBox1
        ' stays bound to the list from Example 24.
        Dim item = CType(ComboBox1.SelectedItem, EnumItem)
        lblSelected.Text = String.Format("Name = {0}, Value={1}", item.Name, item.Value)

    End Sub
End Class
