''' <summary>
''' Persists the main form's window geometry, grid font, colour theme, column widths and a
''' four-entry recent-file list through the VB GetSetting/SaveSetting store, and keeps the show
''' options in My.Settings. GetConfig must run first, because it sets szApp, the application name
''' used by every other read and write. GetConfig reads stored values, falling back to defaults, and
''' applies them to the form. SaveConfig reads the same values back from the form and writes them.
''' The methods share the section and key fields, so each one sets szSec before using it.
''' </summary>
Public Class nViewConfig
    Private LastFont As Font
    Private LastX As Long
    Private LastY As Long
    Private LastW As Long
    Private LastH As Long
    Private szFontFamily As String
    Private nFontSize As Single
    Private nFontStyle As Short
    Private Const szAppBase As String = "nView"
    Private szApp As String


    Private Const szDefWidth As String = "75"
    Private szSec As String
    Private szKey As String
    Private szVal As String
    Private szDef As String
    ''' <summary>
    ''' GetConfig and SaveMRUList only read and write indices 1 through 4.
    ''' </summary>
    Public szlMRU(4) As String
    Public Sub SetFont(ByRef fFontCopy As Font)
        ' Stores a copy, so the saved font does not depend on the caller's instance.
        LastFont = fFontCopy.Clone
    End Sub
    ''' <summary>
    ''' Each value falls back to -1 when it was never saved, and Val turns non-numeric text into 0.
    ''' For example, window 3 reads section "SetWindow3".
    ''' </summary>
    Public Sub GetSetWndSizeLoc(ByVal iWndNum As Integer, _
                               ByRef x As Long, ByRef y As Long, _
                               ByRef w As Long, ByRef h As Long)
        Dim nVal As Double
        szSec = "SetWindow" & Trim(iWndNum.ToString("0"))
        nVal = Val(GetSetting(szApp, szSec, "X", "-1"))
        x = nVal
        nVal = Val(GetSetting(szApp, szSec, "y", "-1"))
        y = nVal
        nVal = Val(GetSetting(szApp, szSec, "w", "-1"))
        w = nVal
        nVal = Val(GetSetting(szApp, szSec, "h", "-1"))
        h = nVal
    End Sub
    ''' <summary>
    ''' Uses the same section naming as GetSetWndSizeLoc, so calls with the same window number
    ''' round-trip the rectangle.
    ''' </summary>
    Public Sub SaveSetWndSizeLoc(ByVal iWndNum As Integer, _
                           ByVal x As Long, ByVal y As Long, _
                           ByVal w As Long, ByVal h As Long)
        szSec = "SetWindow" & Trim(iWndNum.ToString("0"))
        SaveSetting(szApp, szSec, "X", CStr(x))
        SaveSetting(szApp, szSec, "Y", CStr(y))
        SaveSetting(szApp, szSec, "W", CStr(w))
        SaveSetting(szApp, szSec, "H", CStr(h))
    End Sub
    Public Sub GetConfig(ByRef fMainForm As Form1)
        With fMainForm
            Dim nVal As Double
            Dim i As Integer
            Dim eColor As Form1.nViewTheme
            Dim szLocalVal As String
            Dim szInst As String = ""
            ' Instance numbers of 1 or less use plain "nView", while nDDN = 2 gives "nView2". Str
            ' puts a leading space before positive numbers, which is why Trim is needed.
            If .nDDN > 1 Then
                szInst = Str(.nDDN).Trim()
            End If
            szApp = szAppBase & szInst
            szSec = "Startup"
            szVal = GetSetting(szApp, szSec, "X", "100")
            nVal = Val(szVal)
            LastX = nVal
            szVal = GetSetting(szApp, szSec, "Y", "100")
            nVal = Val(szVal)
            LastY = nVal
            szVal = GetSetting(szApp, szSec, "W", "640")
            nVal = Val(szVal)
            LastW = nVal
            szVal = GetSetting(szApp, szSec, "H", "480")
            nVal = Val(szVal)
            LastH = nVal

            ' get font info and color scheme...
            ' --------------------------------------
            szSec = "GridFont"
            szFontFamily = GetSetting(szApp, szSec, "FontFamily", "Microsoft Sans Serif")
            ' Val always parses "." as the decimal point, and Str writes it the same way, so
            ' "8.25" round-trips whatever the locale.
            nFontSize = Val(GetSetting(szApp, szSec, "FontSize", "8.25"))
            nFontStyle = Val(GetSetting(szApp, szSec, "FontStyle", Str(System.Drawing.FontStyle.Regular)))
            szLocalVal = GetSetting(szApp, szSec, "ColorsEnum", "1")
            eColor = Val(szLocalVal)

            ' Get show options
            ' --------------------------------------
            .bShowAll = My.Settings.ShowAll
            .bShowCommon = My.Settings.ShowCommon
            .bShowMin = My.Settings.ShowMin
            .bView10Test = My.Settings.View10Test
            .bView10TestDescr = My.Settings.View10TestDescr
            .bAutoFormat = My.Settings.AutoFormatValues

            ' Get column widths
            ' -----------------------------------------
            szSec = "ColumnWidths"
            ' The loop runs up to and including nMaxColumns, so aColumns needs nMaxColumns + 1
            ' entries. Column 0 defaults to 100 and the others default to 75.
            For i = 0 To Form1.nMaxColumns
                szKey = "Column" & Trim(Str(i))
                szLocalVal = szDefWidth
                If i < 1 Then szLocalVal = "100"
                nVal = Val(GetSetting(szApp, szSec, szKey, szLocalVal))
                .aColumns(i).nWidth = nVal
            Next
            ' Built only after family, size and style are read. The stored short is cast back to
            ' the FontStyle flags.
            LastFont = New Font(szFontFamily, nFontSize, CType(nFontStyle, FontStyle))

            ' Set all values
            ' ------------------------------------------------
            .Top = LastY
            .Left = LastX
            .Width = LastW
            .Height = LastH
            .ShowHideColumns()
            .SetColorScheme(eColor, False)
            .DataGrid1.Font = LastFont
            szSec = "MRU"
            ' A missing key leaves its slot as an empty string.
            For i = 1 To 4
                szKey = "MRU" & Str(i).Trim()
                szlMRU(i) = GetSetting(szApp, szSec, szKey, "")
            Next
        End With
    End Sub
    Public Sub SaveConfig(ByRef fMainForm As Form1)
        With fMainForm
            Dim h As Integer
            Dim i As Integer
            Dim szBuff As String

            szSec = "Startup"
            ' Bounds are written only in the Normal state, so the last normal position survives
            ' when the form closes maximized or minimized.
            If .WindowState = FormWindowState.Normal Then
                SaveSetting(szApp, szSec, "X", CStr(.Left))
                SaveSetting(szApp, szSec, "Y", CStr(.Top))
                SaveSetting(szApp, szSec, "W", CStr(.Width))
                SaveSetting(szApp, szSec, "H", CStr(.Height))
            End If

            ' save font and color scheme...
            ' --------------------------------------
            szSec = "GridFont"
            SaveSetting(szApp, szSec, "FontFamily", LastFont.FontFamily.Name)
            SaveSetting(szApp, szSec, "FontSize", Str(LastFont.Size))
            SaveSetting(szApp, szSec, "FontStyle", Str(LastFont.Style))
            ' Stores the theme as a number, which GetConfig turns back into the enum with Val.
            SaveSetting(szApp, szSec, "ColorsEnum", CStr(Val(.nCurrentTheme)))

            ' Save show options
            ' --------------------------------------
            My.Settings.ShowAll = .bShowAll
            My.Settings.ShowCommon = .bShowCommon
            My.Settings.ShowMin = .bShowMin
            My.Settings.View10Test = .bView10Test
            My.Settings.View10TestDescr = .bView10TestDescr
            My.Settings.AutoFormatValues = .bAutoFormat
            ' The show options are written to My.Settings, separately from the GetSetting store.
            My.Settings.Save()

            ' save column widths
            ' -----------------------------------------
            szSec = "ColumnWidths"
            ' Only the first nNumCols columns are saved. A width of zero or less is skipped, so
            ' that column keeps its earlier stored value or its default.
            For i = 0 To .nNumCols - 1
                szKey = "Column" & Trim(Str(i))
                h = .aColumns(i).nWidth
                If h > 0 Then
                    szBuff = Trim(Str(h))
                    SaveSetting(szApp, szSec, szKey, szBuff)
                End If
            Next
        End With
    End Sub
    Public Sub SaveMRUList()
        Dim i As Integer
        Dim szMRUKey As String
        For i = 1 To 4
            szMRUKey = "MRU" & Str(i).Trim()
            SaveSetting(szApp, "MRU", szMRUKey, szlMRU(i))
        Next
    End Sub
    ''' <summary>
    ''' Gives LastFont a value before GetConfig or SetFont runs, using the same defaults as
    ''' GetConfig.
    ''' </summary>
    Public Sub New()
        Dim nDefSize As Single
        nDefSize = 8.25
        LastFont = New Font("Microsoft Sans Serif", nDefSize, FontStyle.Regular)
    End Sub
End Class
