Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

#Region "'Main Toolbar Items Mouse Actions'"

    Private Sub ChineseTraditionalToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ChineseTraditionalToolStripMenuItem.MouseHover
        ChineseTraditionalToolStripMenuItem.ForeColor = Color.White
    End Sub


    Private Sub ChineseTraditionalToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ChineseTraditionalToolStripMenuItem.MouseLeave
        ChineseTraditionalToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' White is applied as soon as the pointer enters. The hover handler below sets the same color
    ''' again after the hover delay. That second assignment does nothing when the text is already
    ''' white, and it restores white if something set the text back to black while the pointer
    ''' stayed on the item.
    ''' </summary>
    Private Sub FirmwareUpdateToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles FirmwareUpdateToolStripMenuItem.MouseEnter
        FirmwareUpdateToolStripMenuItem.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Each handler assigns a fixed color and reads no state, so the enter and hover handlers can
    ''' run in either order or repeatedly and the text still ends up white.
    ''' </summary>
    Private Sub FirmwareUpdateToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles FirmwareUpdateToolStripMenuItem.MouseHover
        FirmwareUpdateToolStripMenuItem.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Leave is the only event in this group that returns the text to black. If this handler is
    ''' removed, the item stays white after the pointer moves on, until another handler changes it.
    ''' </summary>
    Private Sub FirmwareUpdateToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles FirmwareUpdateToolStripMenuItem.MouseLeave
        FirmwareUpdateToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' This item has both the hover coloring and a click action below. The color handlers only
    ''' touch ForeColor and the click handler only starts the test, so neither depends on the other
    ''' having run.
    ''' </summary>
    Private Sub DownloadFirmwareToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles DownloadFirmwareToolStripMenuItem.MouseEnter
        DownloadFirmwareToolStripMenuItem.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Each handler names its item field directly instead of using sender. A handler copied for a
    ''' new item must have both its Handles clause and its body changed, or it will recolor the
    ''' wrong item.
    ''' </summary>
    Private Sub DownloadFirmwareToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles DownloadFirmwareToolStripMenuItem.MouseHover
        DownloadFirmwareToolStripMenuItem.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' The Handles clause binds this method to the field by name, which requires that field to be
    ''' declared WithEvents. The handler stops firing if the item is moved to a field with a
    ''' different name.
    ''' </summary>
    Private Sub DownloadFirmwareToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles DownloadFirmwareToolStripMenuItem.MouseLeave
        DownloadFirmwareToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The text "Format" is the only argument telling the shared routine which test to run. The
    ''' click goes through the warning path, so the user sees the warning before the format test
    ''' starts.
    ''' </summary>
    Private Sub SCSISASFCFormatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SCSISASFCFormatToolStripMenuItem.Click
        Process_Generic_Test_With_Warning("Format")
    End Sub

    ''' <summary>
    ''' This uses the same warning routine as the format item. The literal "FirmwareDownload" is the
    ''' only difference between the two calls, so editing the string changes which test the routine
    ''' is asked to run, and the warning still comes before it.
    ''' </summary>
    Private Sub DownloadFirmwareToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DownloadFirmwareToolStripMenuItem.Click
        Process_Generic_Test_With_Warning("FirmwareDownload")
    End Sub

    ''' <summary>
    ''' This resets the text to black when the item's drop-down closes. It covers closes that do not
    ''' come with a pointer leave on this item, such as choosing an entry in the drop-down, so the
    ''' item does not stay white after the menu is dismissed.
    ''' </summary>
    Private Sub SCSISASFCFormatToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles SCSISASFCFormatToolStripMenuItem.DropDownClosed
        SCSISASFCFormatToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The format item is the only item in this region with handlers for drop-down close, enter,
    ''' hover, leave and click. The color handlers run on mouse movement and close, while the click
    ''' goes through the warning path.
    ''' </summary>
    Private Sub SCSISASFCFormatToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SCSISASFCFormatToolStripMenuItem.MouseEnter
        SCSISASFCFormatToolStripMenuItem.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' If the pointer is still over the item when its drop-down closes, that handler has just set
    ''' the text to black. This hover assignment can then bring the white back without the pointer
    ''' having to leave and re-enter.
    ''' </summary>
    Private Sub SCSISASFCFormatToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SCSISASFCFormatToolStripMenuItem.MouseHover
        SCSISASFCFormatToolStripMenuItem.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' When the pointer moves from this item into its drop-down, it leaves the item, so this
    ''' handler turns the text black while the drop-down may still be open.
    ''' </summary>
    Private Sub SCSISASFCFormatToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SCSISASFCFormatToolStripMenuItem.MouseLeave
        SCSISASFCFormatToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Like the other erase and clear items below, this item has an enter, hover and leave triple
    ''' and nothing else in this region. Its only behavior here is switching the text between white
    ''' and black.
    ''' </summary>
    Private Sub OverwriteEraseToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles OverwriteEraseToolStripMenuItem.MouseEnter
        OverwriteEraseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub OverwriteEraseToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles OverwriteEraseToolStripMenuItem.MouseHover
        OverwriteEraseToolStripMenuItem.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Black and White are hard-coded in every handler pair, so changing the menu's text palette
    ''' means editing each enter, hover, leave and drop-down-close handler together to keep them
    ''' consistent.
    ''' </summary>
    Private Sub OverwriteEraseToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles OverwriteEraseToolStripMenuItem.MouseLeave
        OverwriteEraseToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same triple as the overwrite item, bound to the crypto erase field. It is kept as its own
    ''' set of methods because each body names its own item.
    ''' </summary>
    Private Sub SEDCryptoEraseToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SEDCryptoEraseToolStripMenuItem.MouseEnter
        SEDCryptoEraseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SEDCryptoEraseToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SEDCryptoEraseToolStripMenuItem.MouseHover
        SEDCryptoEraseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SEDCryptoEraseToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SEDCryptoEraseToolStripMenuItem.MouseLeave
        SEDCryptoEraseToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Each erase-related item changes only its own ForeColor. Highlighting one item never clears
    ''' another, so the leave handlers are what stop several items from being white at once.
    ''' </summary>
    Private Sub SanitizeEraseToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SanitizeEraseToolStripMenuItem.MouseEnter
        SanitizeEraseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SanitizeEraseToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SanitizeEraseToolStripMenuItem.MouseHover
        SanitizeEraseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SanitizeEraseToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SanitizeEraseToolStripMenuItem.MouseLeave
        SanitizeEraseToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' This item's enter handler runs first and sets white. Hover repeats the color after the
    ''' delay, and leave restores black, which matches the order the ToolStripItem mouse events are
    ''' raised for one pass of the pointer.
    ''' </summary>
    Private Sub HybridClearNANDToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles HybridClearNANDToolStripMenuItem.MouseEnter
        HybridClearNANDToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub HybridClearNANDToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles HybridClearNANDToolStripMenuItem.MouseHover
        HybridClearNANDToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub HybridClearNANDToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles HybridClearNANDToolStripMenuItem.MouseLeave
        HybridClearNANDToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' This is the fast variant of the fix-all items. It has its own full triple, unlike the plain
    ''' fix-all item further down, which only has a leave handler in this region.
    ''' </summary>
    Private Sub FixAllFastToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles FixAllFastToolStripMenuItem.MouseEnter
        FixAllFastToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub FixAllFastToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles FixAllFastToolStripMenuItem.MouseHover
        FixAllFastToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub FixAllFastToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles FixAllFastToolStripMenuItem.MouseLeave
        FixAllFastToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same close reset as the format item, for this parent item. Without it the white text set by
    ''' enter or hover could remain after the drop-down is dismissed while the pointer is away from
    ''' the item.
    ''' </summary>
    Private Sub MicrosoftSystemToolsToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles MicrosoftSystemToolsToolStripMenuItem.DropDownClosed
        MicrosoftSystemToolsToolStripMenuItem.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Enter colors this parent item right away. The text can then turn black again while its
    ''' drop-down is open, because moving into the drop-down raises leave on the parent.
    ''' </summary>
    Private Sub MicrosoftSystemToolsToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles MicrosoftSystemToolsToolStripMenuItem.MouseEnter
        MicrosoftSystemToolsToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub MicrosoftSystemToolsToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles MicrosoftSystemToolsToolStripMenuItem.MouseHover
        ' After the close reset, a pointer still resting on the item gets white back through this
        ' hover assignment. A close followed by a hover therefore ends white rather than black.
        MicrosoftSystemToolsToolStripMenuItem.ForeColor = Color.White
    End Sub


    Private Sub MicrosoftSystemToolsToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles MicrosoftSystemToolsToolStripMenuItem.MouseLeave
        MicrosoftSystemToolsToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The numeric suffix is part of the field name, and the Handles clause refers to that exact
    ''' field. A similarly named item without the suffix would not raise these handlers.
    ''' </summary>
    Private Sub SystemInfoToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SystemInfoToolStripMenuItem1.MouseEnter
        SystemInfoToolStripMenuItem1.ForeColor = Color.White
    End Sub

    Private Sub SystemInfoToolStripMenuItem1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SystemInfoToolStripMenuItem1.MouseHover
        SystemInfoToolStripMenuItem1.ForeColor = Color.White
    End Sub

    Private Sub SystemInfoToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SystemInfoToolStripMenuItem1.MouseLeave
        SystemInfoToolStripMenuItem1.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The field name is used as it stands. All three handlers for this item, like the others,
    ''' touch only its text color.
    ''' </summary>
    Private Sub DeviceMaToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles DeviceMaToolStripMenuItem.MouseEnter
        DeviceMaToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub DeviceMaToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles DeviceMaToolStripMenuItem.MouseHover
        DeviceMaToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub DeviceMaToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles DeviceMaToolStripMenuItem.MouseLeave
        DeviceMaToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Another suffixed field name. As with the other items, enter and hover both produce white
    ''' text and leave produces black.
    ''' </summary>
    Private Sub DiskManagementToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles DiskManagementToolStripMenuItem1.MouseEnter
        DiskManagementToolStripMenuItem1.ForeColor = Color.White
    End Sub

    Private Sub DiskManagementToolStripMenuItem1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles DiskManagementToolStripMenuItem1.MouseHover
        DiskManagementToolStripMenuItem1.ForeColor = Color.White
    End Sub

    Private Sub DiskManagementToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles DiskManagementToolStripMenuItem1.MouseLeave
        DiskManagementToolStripMenuItem1.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' These handlers change only the text color and never launch the tool the item may open. Any
    ''' click behavior for this item is handled outside these color methods.
    ''' </summary>
    Private Sub MaliciousSoftwareRemovalToolToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles MaliciousSoftwareRemovalToolToolStripMenuItem1.MouseEnter
        MaliciousSoftwareRemovalToolToolStripMenuItem1.ForeColor = Color.White
    End Sub

    Private Sub MaliciousSoftwareRemovalToolToolStripMenuItem1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles MaliciousSoftwareRemovalToolToolStripMenuItem1.MouseHover
        MaliciousSoftwareRemovalToolToolStripMenuItem1.ForeColor = Color.White
    End Sub

    Private Sub MaliciousSoftwareRemovalToolToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles MaliciousSoftwareRemovalToolToolStripMenuItem1.MouseLeave
        MaliciousSoftwareRemovalToolToolStripMenuItem1.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same white-on-enter, white-on-hover, black-on-leave pattern. None of these methods reads the
    ''' current color before assigning, so repeated events simply reassign the same value.
    ''' </summary>
    Private Sub SystemPropertiesToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SystemPropertiesToolStripMenuItem.MouseEnter
        SystemPropertiesToolStripMenuItem.ForeColor = Color.White
    End Sub


    Private Sub SystemPropertiesToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SystemPropertiesToolStripMenuItem.MouseHover
        SystemPropertiesToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SystemPropertiesToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SystemPropertiesToolStripMenuItem.MouseLeave
        SystemPropertiesToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The help item follows the same pattern. The handlers do not check Enabled, so a disabled
    ''' item would still change color when the pointer passes over it.
    ''' </summary>
    Private Sub SeaToolsHelpToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SeaToolsHelpToolStripMenuItem.MouseEnter
        SeaToolsHelpToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SeaToolsHelpToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SeaToolsHelpToolStripMenuItem.MouseHover
        SeaToolsHelpToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SeaToolsHelpToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SeaToolsHelpToolStripMenuItem.MouseLeave
        SeaToolsHelpToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' This is the third drop-down-close reset in the region. Like the other items with one, this
    ''' item uses all four color events: close, enter, hover and leave.
    ''' </summary>
    Private Sub LanguageToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles LanguageToolStripMenuItem.DropDownClosed
        LanguageToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub LanguageToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles LanguageToolStripMenuItem.MouseEnter
        LanguageToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub LanguageToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LanguageToolStripMenuItem.MouseHover
        LanguageToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub LanguageToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles LanguageToolStripMenuItem.MouseLeave
        LanguageToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The field name is used as it stands. Its close, enter, hover and leave handlers mirror those
    ''' of the language item above, so the same reset-on-close and white-on-hover rules apply.
    ''' </summary>
    Private Sub tsmfdeutilities_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles tsmfdeutilities.DropDownClosed
        tsmfdeutilities.ForeColor = Color.Black
    End Sub

    Private Sub tsmfdeutilities_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles tsmfdeutilities.MouseEnter
        tsmfdeutilities.ForeColor = Color.White
    End Sub

    Private Sub tsmfdeutilities_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles tsmfdeutilities.MouseHover
        tsmfdeutilities.ForeColor = Color.White
    End Sub

    Private Sub tsmfdeutilities_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles tsmfdeutilities.MouseLeave
        tsmfdeutilities.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The log file item has only color handling in this region. Its text is white while the
    ''' pointer is over it and black once the pointer leaves.
    ''' </summary>
    Private Sub ViewLogFileMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ViewLogFileMenuItem.MouseEnter
        ViewLogFileMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ViewLogFileMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ViewLogFileMenuItem.MouseHover
        ViewLogFileMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ViewLogFileMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ViewLogFileMenuItem.MouseLeave
        ViewLogFileMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Each of the language items from here down has its own enter, hover and leave triple. Adding
    ''' a language item means adding all three handlers, or the new item will not match the others'
    ''' coloring.
    ''' </summary>
    Private Sub EnglishToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles EnglishToolStripMenuItem.MouseEnter
        EnglishToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub EnglishToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles EnglishToolStripMenuItem.MouseHover
        EnglishToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub EnglishToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles EnglishToolStripMenuItem.MouseLeave
        EnglishToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Only this item's ForeColor changes. The currently selected language is not indicated here,
    ''' so a highlighted item shows only pointer position, not selection.
    ''' </summary>
    Private Sub SpanishToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SpanishToolStripMenuItem.MouseEnter
        SpanishToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SpanishToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SpanishToolStripMenuItem.MouseHover
        SpanishToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SpanishToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SpanishToolStripMenuItem.MouseLeave
        SpanishToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same triple for this language item. Enter and hover give white and leave gives black, with
    ''' no dependence on the other language items' state.
    ''' </summary>
    Private Sub FrenchToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles FrenchToolStripMenuItem.MouseEnter
        FrenchToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub FrenchToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles FrenchToolStripMenuItem.MouseHover
        FrenchToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub FrenchToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles FrenchToolStripMenuItem.MouseLeave
        FrenchToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The color change is immediate on enter. The hover assignment after the delay leaves the
    ''' visible state unchanged unless the color was altered in between.
    ''' </summary>
    Private Sub GermanToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles GermanToolStripMenuItem.MouseEnter
        GermanToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub GermanToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles GermanToolStripMenuItem.MouseHover
        GermanToolStripMenuItem.ForeColor = Color.White
    End Sub


    Private Sub GermanToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles GermanToolStripMenuItem.MouseLeave
        GermanToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same pattern for the next language entry. The blank line spacing between handlers has no
    ''' effect on how they are bound.
    ''' </summary>
    Private Sub ItalianToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ItalianToolStripMenuItem.MouseEnter
        ItalianToolStripMenuItem.ForeColor = Color.White
    End Sub


    Private Sub ItalianToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ItalianToolStripMenuItem.MouseHover
        ItalianToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ItalianToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ItalianToolStripMenuItem.MouseLeave
        ItalianToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The field name's spelling is used as it stands. The Handles clause must use exactly this
    ''' spelling, or the handler will not bind to the item.
    ''' </summary>
    Private Sub PortugeueseToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles PortugeueseToolStripMenuItem.MouseEnter
        PortugeueseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub PortugeueseToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PortugeueseToolStripMenuItem.MouseHover
        PortugeueseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub PortugeueseToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PortugeueseToolStripMenuItem.MouseLeave
        PortugeueseToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same triple for this language item, each assignment acting only on its own field.
    ''' </summary>
    Private Sub JapaneseToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles JapaneseToolStripMenuItem.MouseEnter
        JapaneseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub JapaneseToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles JapaneseToolStripMenuItem.MouseHover
        JapaneseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub JapaneseToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles JapaneseToolStripMenuItem.MouseLeave
        JapaneseToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub KoreanToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles KoreanToolStripMenuItem.MouseEnter
        KoreanToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub KoreanToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles KoreanToolStripMenuItem.MouseHover
        KoreanToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub KoreanToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles KoreanToolStripMenuItem.MouseLeave
        KoreanToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' This item repeats the language-item pattern. Removing only the leave handler here would
    ''' leave its text white after the pointer moves on.
    ''' </summary>
    Private Sub VietnameseToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles VietnameseToolStripMenuItem.MouseEnter
        VietnameseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub VietnameseToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles VietnameseToolStripMenuItem.MouseHover
        VietnameseToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub VietnameseToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles VietnameseToolStripMenuItem.MouseLeave
        VietnameseToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub RussianToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles RussianToolStripMenuItem.MouseEnter
        RussianToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub RussianToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles RussianToolStripMenuItem.MouseHover
        RussianToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub RussianToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles RussianToolStripMenuItem.MouseLeave
        RussianToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' This is the last language item triple. It is bound and colored the same way as the entries
    ''' above it.
    ''' </summary>
    Private Sub ThaiToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ThaiToolStripMenuItem.MouseEnter
        ThaiToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ThaiToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ThaiToolStripMenuItem.MouseHover
        ThaiToolStripMenuItem.ForeColor = Color.White
    End Sub


    Private Sub ThaiToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ThaiToolStripMenuItem.MouseLeave
        ThaiToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The backup item and the restore item below each have the full enter, hover and leave set.
    ''' Their coloring works the same way as the menu items above.
    ''' </summary>
    Private Sub tsmiPWBackup_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPWBackup.MouseEnter
        tsmiPWBackup.ForeColor = Color.White
    End Sub

    Private Sub tsmiPWBackup_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPWBackup.MouseHover
        tsmiPWBackup.ForeColor = Color.White
    End Sub

    Private Sub tsmiPWBackup_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPWBackup.MouseLeave
        tsmiPWBackup.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The restore item's handlers change only ForeColor and do nothing to any stored data. What
    ''' the item does when clicked is outside these color methods.
    ''' </summary>
    Private Sub tsmiPWRestore_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPWRestore.MouseEnter
        tsmiPWRestore.ForeColor = Color.White
    End Sub

    Private Sub tsmiPWRestore_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPWRestore.MouseHover
        tsmiPWRestore.ForeColor = Color.White
    End Sub

    Private Sub tsmiPWRestore_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPWRestore.MouseLeave
        tsmiPWRestore.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' This is the long fix-all variant, with the same triple as the fast variant above.
    ''' </summary>
    Private Sub FixAllLongToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles FixAllLongToolStripMenuItem.MouseEnter
        FixAllLongToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub FixAllLongToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles FixAllLongToolStripMenuItem.MouseHover
        FixAllLongToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub FixAllLongToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles FixAllLongToolStripMenuItem.MouseLeave
        FixAllLongToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Only the leave handler is wired for this item in this region. It sets black whenever the
    ''' pointer leaves and does not make the text white itself.
    ''' </summary>
    Private Sub FixAllToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles FixAllToolStripMenuItem.MouseLeave
        FixAllToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The ISE item closes the region with the standard enter, hover and leave triple. Its text is
    ''' white while the pointer is over it and black after the pointer leaves.
    ''' </summary>
    Private Sub ISEToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ISEToolStripMenuItem.MouseEnter
        ISEToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ISEToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ISEToolStripMenuItem.MouseHover
        ISEToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ISEToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ISEToolStripMenuItem.MouseLeave
        ISEToolStripMenuItem.ForeColor = Color.Black
    End Sub
#End Region 'Main Toolbar Items Mouse Actions


End Class
