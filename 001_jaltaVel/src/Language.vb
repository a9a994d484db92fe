''' <summary>
''' Maps a menu or button text ID to the English text shown for it, usually a title line followed by
''' one or more description lines joined with vbCrLf. GetStr tests the ID against every known key in
''' turn and returns the matching text, or the ID itself when no key matches.
''' </summary>
Public Class Language

    ''' <summary>
    ''' Uses a chain of independent If tests rather than ElseIf, so every test runs on every call.
    ''' StrID is overwritten in place, so once a key has matched, all later tests compare against
    ''' the display text instead of the key. This only stays correct while no display text equals a
    ''' later key; a new text that did would be translated a second time.
    ''' </summary>
    Function GetStr(ByVal StrID As String) As String

        'Menu Page Options
        If StrID = "Menu_page_options" Then
            ' The first line is the title and the following lines describe the button, so
            ' 'Menu_page_options' yields three lines: 'Page Options', 'displays document and' and
            ' 'editing tools'.
            StrID = "Page Options" + vbCrLf + "displays document and" + vbCrLf + "editing tools"
        End If

        'Menu Modes
        If StrID = "Menu_modes" Then
            StrID = "Scan Modes" + vbCrLf + "displays the various scanning modes" + vbCrLf + "including import options"
        End If

        'Menu Scan Settings
        If StrID = "Menu_scan_settings" Then
            StrID = "Scan Settings" + vbCrLf + "displays scan/camera settings"
        End If

        'Menu Export Options
        If StrID = "Menu_export" Then
            StrID = "Export Options" + vbCrLf + "displays save/export options"
        End If

        'Menu Configuration Options
        If StrID = "Menu_configuration" Then
            StrID = "Configuration" + vbCrLf + "displays extra options and help"
        End If


        'Page Options
        If StrID = "Page_options_new_document" Then
            StrID = "New" + vbCrLf + "create new document"
        End If
        If StrID = "Page_options_merge" Then
            ' A final line in parentheses tells the user the keyboard shortcut, for example
            ' '(Backspace Key)' for Merge and '(Ctrl+X)' for Cut.
            StrID = "Merge" + vbCrLf + "merge pages at current position" + vbCrLf + "(Backspace Key)"
        End If
        If StrID = "Page_options_split" Then
            StrID = "Split" + vbCrLf + "split document at current position" + vbCrLf + "(Return Key)"
        End If
        If StrID = "Page_options_rename" Then
            StrID = "Rename" + vbCrLf + "rename the document"
        End If
        If StrID = "Page_options_delete" Then
            StrID = "Delete" + vbCrLf + "delete the selected page or document" + vbCrLf + "(Delete Key)"
        End If
        If StrID = "Page_options_cut" Then
            StrID = "Cut" + vbCrLf + "cut current page to clipboard" + vbCrLf + "(Ctrl+X)"
        End If
        If StrID = "Page_options_copy" Then
            StrID = "Copy" + vbCrLf + "copy current page to clipboard" + vbCrLf + "(Ctrl+C)"
        End If
        If StrID = "Page_options_paste" Then
            ' Paste is the only entry split over four lines; every other entry has at most three.
            StrID = "Paste" + vbCrLf + "paste document from" + vbCrLf + "clipboard to current position" + vbCrLf + "(Ctrl+V)"
        End If
        If StrID = "Page_options_selectall" Then
            StrID = "Select all" + vbCrLf + "select all pages of the document" + vbCrLf + "(Ctrl+A)"
        End If
        If StrID = "Page_options_deselectall" Then
            StrID = "Deselect all" + vbCrLf + "deselect all pages" + vbCrLf + "(Ctrl+D)"
        End If
        If StrID = "Page_options_rotate" Then
            StrID = "Rotate" + vbCrLf + "rotate current page 90° right" + vbCrLf + "(Ctrl+R)"
        End If

        ' The page, mode, scan-settings and export sections each have their own exit key, and all
        ' four return the same single line 'Back to main menu'. The configuration section has no
        ' exit key.
        If StrID = "Page_options_exit" Then
            StrID = "Back to main menu"
        End If

        'Modes 
        If StrID = "Modes_manual_scan" Then
            StrID = "Manual Scan" + vbCrLf + "Press to make a single scan"
        End If
        If StrID = "Modes_autoscan" Then
            ' Autoscan, Multiscan and Timescan describe on/off toggles, while Manual Scan
            ' describes a single action.
            StrID = "Autoscan" + vbCrLf + "activate/deactivate automatic capturing" + vbCrLf + "the sceye-logo on the scanpad acts as a pause symbol"
        End If
        If StrID = "Modes_multiscan" Then
            StrID = "Multiscan" + vbCrLf + "activate/deactivate scanning of" + vbCrLf + "multiple objects simultaneously"
        End If
        If StrID = "Modes_timescan" Then
            StrID = "Timescan" + vbCrLf + "activate/deactivate continuous" + vbCrLf + "scanning with time interval"
        End If
        If StrID = "Modes_twain" Then
            StrID = "TWAIN" + vbCrLf + "acquire TWAIN connection" + vbCrLf + "with non-sceye scanners"
        End If
        If StrID = "Modes_import" Then
            StrID = "Import" + vbCrLf + "import new documents to Sphere"
        End If
        If StrID = "Modes_hotfolder" Then
            StrID = "Hot Folder" + vbCrLf + "synchronise changes in a defined" + vbCrLf + "folder automatically"
        End If

        If StrID = "Modes_exit" Then
            StrID = "Back to main menu"
        End If

        ' Scan Settings 
        If StrID = "Scan_settings_colour" Then
            ' Colour, greyscale and black-and-white each have their own key and their own two-line
            ' text.
            StrID = "Colour Mode" + vbCrLf + "scans are captured in Colour"
        End If
        If StrID = "Scan_settings_grey" Then
            StrID = "Greyscale Mode" + vbCrLf + "scans are captured in Greyscale"
        End If
        If StrID = "Scan_settings_black" Then
            StrID = "B&W Mode" + vbCrLf + "scans are captured in Black & White"
        End If
        If StrID = "Scan_settings_dpi" Then
            ' The text only states the 100-400 range to the user; nothing in this function checks
            ' or enforces a DPI value.
            StrID = "DPI" + vbCrLf + "select the desired capture" + vbCrLf + "quality 100-400Dpi"
        End If
        If StrID = "Scan_settings_nocrop" Then
            ' The three cropping keys follow the same title-plus-description pattern as the colour
            ' modes.
            StrID = "No cropping" + vbCrLf + "The whole scan area is captured"
        End If
        If StrID = "Scan_settings_autocrop" Then
            StrID = "Autocrop" + vbCrLf + "Documents are automatically cropped"
        End If
        If StrID = "Scan_settings_intellicrop" Then
            StrID = "Intelligent Cropping" + vbCrLf + "Autocrop with smart border removal"
        End If
        If StrID = "Scan_settings_textfilter" Then
            StrID = "Text Filter" + vbCrLf + "enable/disable text filter" + vbCrLf + "enriches the clarity of text"
        End If
        If StrID = "Scan_settings_brightnesscontrast" Then
            StrID = "Brightness & Contrast" + vbCrLf + "increase/decrease the" + vbCrLf + "capture brightness/contrast"
        End If
        If StrID = "Scan_settings_light" Then
            StrID = "Light" + vbCrLf + "enable/disable sceye's built-in lighting"
        End If
        If StrID = "Scan_settings_laser" Then
            StrID = "Laser" + vbCrLf + "enable/disable the laser projection"
        End If
        If StrID = "Scan_settings_landscape" Then
            ' The three A3 orientation keys share the same first line and differ only in the
            ' second line. A caller that shows only the title line therefore cannot tell them
            ' apart.
            StrID = "sceye A3 orientation setup" + vbCrLf + "Landscape"
        End If
        If StrID = "Scan_settings_left" Then
            StrID = "sceye A3 orientation setup" + vbCrLf + "Portrait - sceye left"
        End If
        If StrID = "Scan_settings_right" Then
            StrID = "sceye A3 orientation setup" + vbCrLf + "Portrait - sceye right"
        End If
        If StrID = "Scan_settings_exit" Then
            StrID = "Back to main menu"
        End If

        ' Export 

        If StrID = "Export_tif" Then
            ' The TIF, JPEG, PDF and PDFplus entries match the four formats that StartExport in
            ' the save wizard module maps to file extensions.
            StrID = "TIF" + vbCrLf + "export document in TIF format"
        End If
        If StrID = "Export_jpg" Then
            StrID = "JPEG" + vbCrLf + "export document in JPEG format"
        End If
        If StrID = "Export_pdf" Then
            StrID = "PDF" + vbCrLf + "export document as a PDF file"
        End If
        If StrID = "Export_pdfplus" Then
            StrID = "PDFplus" + vbCrLf + "export document as a PDF+ file"
        End If
        If StrID = "Export_print" Then
            StrID = "Print" + vbCrLf + "print the document"
        End If
        If StrID = "Export_email" Then
            StrID = "Email" + vbCrLf + "export document to a new E-mail"
        End If
        If StrID = "Export_profile" Then
            StrID = "Profile" + vbCrLf + "export using a profile with" + vbCrLf + "pre-defined settings"
        End If
        If StrID = "Export_list" Then
            StrID = "Export List" + vbCrLf + "view list of export profiles" + vbCrLf + "and manage their settings"
        End If
        If StrID = "Export_exit" Then
            StrID = "Back to main menu"
        End If


        'Configuration

        If StrID = "Configuration_colour1" Then
            ' Configuration_colour1 to Configuration_colour12 return bare colour names with no
            ' description line. Each test is a whole-string match, so 'Configuration_colour1' and
            ' 'Configuration_colour10' do not clash.
            StrID = "Yellow"
        End If
        If StrID = "Configuration_colour2" Then
            StrID = "Orange"
        End If
        If StrID = "Configuration_colour3" Then
            StrID = "Dark Orange"
        End If
        If StrID = "Configuration_colour4" Then
            StrID = "Red"
        End If
        If StrID = "Configuration_colour5" Then
            StrID = "Dark Red"
        End If
        If StrID = "Configuration_colour6" Then
            StrID = "Lavender"
        End If
        If StrID = "Configuration_colour7" Then
            StrID = "Lime"
        End If
        If StrID = "Configuration_colour8" Then
            StrID = "Green"
        End If
        If StrID = "Configuration_colour9" Then
            StrID = "Mint"
        End If
        If StrID = "Configuration_colour10" Then
            StrID = "Teal Blue"
        End If
        If StrID = "Configuration_colour11" Then
            StrID = "Sky Blue"
        End If
        If StrID = "Configuration_colour12" Then
            StrID = "Blue"
        End If

        ' Settings, tutorial and help return the usual two-line title-plus-description form.
        If StrID = "Configuration_settings" Then
            StrID = "Settings" + vbCrLf + "view all extra program settings"
        End If
        If StrID = "Configuration_tutorial" Then
            StrID = "Turorial" + vbCrLf + "view the tutorial and quick guides"
        End If
        If StrID = "Configuration_help" Then
            StrID = "Help" + vbCrLf + "get help and view our contact details"
        End If

        ' For a known key, the replaced text is returned. An unknown or misspelt key, or an empty
        ' string, comes back exactly as passed, and Nothing comes back as Nothing. The caller
        ' therefore sees the raw ID whenever a text is missing.
        Return StrID
    End Function

End Class
