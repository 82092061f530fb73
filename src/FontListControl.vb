' Fills an owner-drawn combo box with TrueType font family names by calling GDI EnumFontFamiliesEx
' once per character set (Shift-JIS, then ANSI, then Symbol) on the device context of a 1x1
' bitmap. The callback filters each face and records accepted ones in allFonts and charsetFonts.
' After each pass, that pass's names are appended in sorted order, so the list is grouped by
' character set and alphabetical within each group. Because allFonts spans all passes, a family
' appears only once, under the first set that yields it. Open-list rows are drawn in their own
' face at 1.5 times the control's size, and SelectionChanged is raised on index changes except
' while Load sets the default.
Option Explicit On
Option Strict On

Imports System.IO.FileInfo
Imports System.Runtime.InteropServices
Imports System.Collections.Generic

Partial Public Class FontListControl
#Region "Font list"
    Private Const PreviewEnabled As Boolean = True
    Private Const DropDownScale As Single = 1.5F
    ''' <summary>
    ''' Comma-delimited name list; lookups wrap a name in commas and compare upper-cased, so only
    ''' whole names match regardless of case.
    ''' </summary>
    Private Const ExcludedFonts As String = ",TTEditFont,"
    ''' <summary>
    ''' Same comma-delimited format; faces listed here get a fixed item height in MeasureItem
    ''' instead of their measured one.
    ''' </summary>
    Private Const TallFonts As String = ",Cambria Math,"
    Friend Delegate Sub SelectionChangedHandler(sender As Object, e As EventArgs)
    Friend Event SelectionChanged As SelectionChangedHandler
    ''' <summary>
    ''' Length of the fixed face-name buffer marshalled inside LogFontRecord.
    ''' </summary>
    Private Const FaceNameLength As Integer = 32

    ''' <summary>
    ''' Every face accepted during the current load, across all character-set passes, used to reject
    ''' duplicates; keys and values are the same name.
    ''' </summary>
    Private allFonts As SortedDictionary(Of String, String)
    ''' <summary>
    ''' Faces accepted during the current pass only; the callback writes into it, so it must be
    ''' created before each enumeration call.
    ''' </summary>
    Private charsetFonts As SortedDictionary(Of String, String)
    ''' <summary>
    ''' Character-set and font-type values as GDI defines them; the charset is passed in
    ''' LogFontRecord and the font type is compared in EnumFontProc.
    ''' </summary>
    Private Const AnsiCharset As Integer = 0&
    Private Const DefaultCharset As Integer = 1&
    Private Const SymbolCharset As Integer = &H2
    Private Const ShiftJisCharset As Integer = &H80
    Private Const TrueTypeFontType As Integer = &H4
    ''' <summary>
    ''' True while Load assigns the default name, so that assignment does not raise
    ''' SelectionChanged.
    ''' </summary>
    Private isUpdating As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The callback runs synchronously for each matching font before this call returns, which is
    ''' why LoadFontNames can read charsetFonts right after it.
    ''' </summary>
    Private Declare Auto Function EnumFontFamiliesEx Lib "Gdi32.dll" Alias "EnumFontFamiliesEx" _
    (ByVal hDC As IntPtr, ByRef lpLogfont As LogFontRecord, _
    ByVal lpEnumFontProc As FontEnumCallback, ByVal lParam As Integer, _
    ByVal dwFlags As UShort) As Int32

    ''' <summary>
    ''' Returning a nonzero value continues the enumeration; EnumFontProc returns 1 on every path.
    ''' </summary>
    Private Delegate Function FontEnumCallback(ByRef lpelfe As FontEnumRecord, _
            ByRef lpntme As FontEnumMetrics, _
            ByVal dwFontType As Integer, _
            ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Passed by reference to native code, so field order and sizes must match the native LOGFONT
    ''' layout.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=Global.System.Runtime.InteropServices.CharSet.Auto)> _
     Private Structure LogFontRecord
        Public Height As Int32
        Public Width As Int32
        Public Escapement As Int32
        Public Orientation As Int32
        Public Weight As Int32
        Public IsItalic As Byte        '  斜体（1或0）
        Public IsUnderlined As Byte     '  有下划线（1或0）
        Public IsStruckOut As Byte     '  有删除线（1或0）
        Public CharSet As Byte       '  字符集
        Public OutPrecision As Byte  '  精度......
        Public ClipPrecision As Byte '  精度......
        Public Quality As Byte
        Public PitchAndFamily As Byte
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=FaceNameLength)> Public FaceName As String
    End Structure

    ''' <summary>
    ''' Laid out sequentially after LogFont; the callback reads FullName and LogFont fields from it.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure FontEnumRecord
        Public LogFont As LogFontRecord
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public FullName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public StyleName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public ScriptName As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure TextMetricRecord
        Public TextHeight As Integer
        Public Ascent As Integer
        Public Descent As Integer
        Public InternalLeading As Integer
        Public ExternalLeading As Integer
        Public AverageCharWidth As Integer
        Public MaxCharWidth As Integer
        Public WeightValue As Integer
        Public Overhang As Integer
        Public DigitizedAspectX As Integer
        Public DigitizedAspectY As Integer
        Public FirstCharacter As Char
        Public LastCharacter As Char
        Public DefaultCharacter As Char
        Public BreakCharacter As Char
        Public IsItalic As Byte
        Public IsUnderlined As Byte
        Public IsStruckOut As Byte
        Public PitchAndFamilyFlags As Byte
        Public CharacterSet As Byte
        Public FontFlags As Integer
        Public SizeEM As UInt32
        Public CellHeight As UInt32
        Public AverageWidth As UInt32
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure FontEnumMetrics
        Dim TextMetrics As TextMetricRecord
        Dim Signature As FontSignatureData
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure FontSignatureData
        Public CodePageLow As Int32
        Public CodePageHigh As Int32
        Public UnicodeRange0 As Int32
        Public UnicodeRange1 As Int32
        Public UnicodeRange2 As Int32
        Public UnicodeRange3 As Int32
    End Structure

    ''' <summary>
    ''' The combo is appended to, not cleared, and allFonts is recreated, so each call starts
    ''' duplicate checking afresh.
    ''' </summary>
    Private Sub LoadFontNames(combo As ComboBox)
        ' A bitmap-backed Graphics supplies a device context for enumeration without needing a
        ' window.
        Dim bmp As New Bitmap(1, 1)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim hdc As IntPtr = g.GetHdc()

        Dim logFont As New LogFontRecord

        allFonts = New SortedDictionary(Of String, String)

        Dim charSetValue As Integer
        Dim fontName As String
        ' The array order fixes the group order in the list: Shift-JIS names first, then ANSI,
        ' then Symbol.
        For Each charSetValue In New Integer() {ShiftJisCharset, AnsiCharset, SymbolCharset}
            charsetFonts = New SortedDictionary(Of String, String)

            logFont.CharSet = CType(charSetValue, Byte)
            ' An empty face name with a set charset asks GDI for one entry per family available in
            ' that charset.
            logFont.FaceName = ""
            logFont.PitchAndFamily = 0&
            EnumFontFamiliesEx(hdc, logFont, AddressOf EnumFontProc, 0&, 0)

            ' SortedDictionary yields its keys in ascending order, which sorts each group, since
            ' the combo itself is left unsorted.
            For Each fontName In charsetFonts.Keys

                combo.Items.Add(fontName)
            Next

            charsetFonts.Clear()
        Next

        bmp.Dispose()
        bmp = Nothing
        g.ReleaseHdc(hdc)
        g.Dispose()
        g = Nothing
    End Sub

    ''' <summary>
    ''' Returns 1 on every path, so one rejected or failing face never stops the enumeration.
    ''' </summary>
    Private Function EnumFontProc(ByRef lpelfe As FontEnumRecord, ByRef lpntme As FontEnumMetrics, fontType As Integer, lParam As Integer) As Integer
        If fontType <> TrueTypeFontType Then
            Return 1
        End If
        ' Skips names beginning with "@", which GDI uses for vertical-writing variants, or with
        ' "$".
        If lpelfe.FullName.Chars(0) = "@"c OrElse lpelfe.FullName.Chars(0) = "$"c Then
            Return 1
        End If
        ' Only plain entries are kept, so styled variants of a family do not add entries.
        If lpelfe.LogFont.IsStruckOut <> 0 OrElse lpelfe.LogFont.IsUnderlined <> 0 OrElse lpelfe.LogFont.IsItalic <> 0 Then
            Return 1
        End If
        Dim family As FontFamily = Nothing

        Try
            Dim faceName As String = lpelfe.LogFont.FaceName

            ' The FontFamily constructor throws for a name GDI+ cannot use; the empty Catch then
            ' skips that face, and Finally still disposes whatever was created.
            family = New FontFamily(faceName)

            ' For example, the face TTEditFont becomes ",TTEDITFONT," and is found in
            ' ExcludedFonts, so it is rejected; a face already added in the Shift-JIS pass fails
            ' the ContainsKey test in the ANSI pass.
            If family.IsStyleAvailable(FontStyle.Regular) AndAlso _
                Not ExcludedFonts.ToUpper().IndexOf("," & faceName.ToUpper() & ",") <> -1 AndAlso _
                Not allFonts.ContainsKey(faceName) Then
                allFonts.Add(faceName, faceName)
                charsetFonts.Add(faceName, faceName)
            End If
        Catch ex As Exception
        Finally
            If family IsNot Nothing Then
                family.Dispose()
                family = Nothing
            End If
        End Try

        Return 1
    End Function

    Public ReadOnly Property DefaultFontName As String
        Get
            Return Control.DefaultFont.Name
        End Get
    End Property

    Private Sub FontListControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me.ComboBox1
            .AutoCompleteSource = AutoCompleteSource.ListItems
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend

            .MaxDropDownItems = 30
            .IntegralHeight = False
            ' Left unsorted so the charset grouping built by LoadFontNames is kept.
            .Sorted = False
            ' Variable owner-draw makes the combo raise MeasureItem for each item, so each item
            ' can have its own height.
            .DrawMode = DrawMode.OwnerDrawVariable
        End With
        ' Any exception while loading is swallowed, which can leave the list partly filled.
        Try
            LoadFontNames(ComboBox1)
        Catch ex As Exception

        End Try

        isUpdating = True

        Try
            Me.ComboBox1.Text = DefaultFontName
        Catch ex As Exception

        End Try
        isUpdating = False
    End Sub

    Private Sub FontListControl_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.Height = ComboBox1.Height
    End Sub

    ''' <summary>
    ''' Reads and writes the inner combo's text; an exception from the setter is swallowed and the
    ''' old text stays.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return Me.ComboBox1.Text
        End Get
        Set(value As String)
            Try
                Me.ComboBox1.Text = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If isUpdating Then Exit Sub

        RaiseEvent SelectionChanged(Me, e)

    End Sub

    Private Sub ComboBox1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles ComboBox1.MeasureItem
        Dim sFontName As String = Me.ComboBox1.Items(e.Index).ToString
        ' Points become pixels at 96 per inch, then the drop-down scale applies: a 9-point font
        ' gives 9 * 96 / 72 = 12 pixels, times 1.5 = 18.
        Dim sngSize As Single = Me.ComboBox1.Font.Size * 96 / 72 * DropDownScale
        Dim fnt As New Font(sFontName, sngSize, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim strFrmt As New StringFormat

        Dim szStr As SizeF = e.Graphics.MeasureString(sFontName, fnt, 0, strFrmt)
        strFrmt.Dispose()
        strFrmt = Nothing
        fnt.Dispose()
        fnt = Nothing
        ' The item height is the measured height of the name drawn in its own face, so taller
        ' faces get taller rows.
        e.ItemHeight = CInt(szStr.Height)

        e.ItemWidth = Me.ComboBox1.Width


        ' For a listed tall face the measured height is replaced: with the 18-pixel example the
        ' row becomes 18 + 4 = 22.
        If TallFonts.ToUpper.IndexOf("," & sFontName.ToUpper & ",") <> -1 Then
            e.ItemHeight = CInt(sngSize + 4)
        End If
    End Sub

    ''' <summary>
    ''' Closed-box and non-list rows use the control's own font at 96-dpi pixel size, while
    ''' open-list rows (Y of 0 or at least 10) switch to the item's face at 1.5 times that size,
    ''' matching MeasureItem.
    ''' </summary>
    Private Sub ComboBox1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ComboBox1.DrawItem
        e.DrawBackground()

        If Not e.Index = -1 Then

            Dim strText As String
            Dim strName As String
            strName = Me.ComboBox1.Font.Name
            strText = Me.ComboBox1.Items(e.Index).ToString
            Dim sngSize As Single = Me.ComboBox1.Font.Size * 96 / 72
            If Me.ComboBox1.DroppedDown Then
                If e.Bounds.Y >= 10 OrElse e.Bounds.Y = 0 Then
                    strName = Me.ComboBox1.Items(e.Index).ToString
                    sngSize = Me.ComboBox1.Font.Size * 96 / 72 * DropDownScale
                End If
            End If

            Using fnt As New Font(strName, sngSize, FontStyle.Regular, GraphicsUnit.Pixel)
                Dim strFrmt As New StringFormat

                Dim szStr As SizeF = e.Graphics.MeasureString(strText, fnt, 0, strFrmt)
                strFrmt.Dispose()
                strFrmt = Nothing

                ' Text is vertically centered in the row bounds by offsetting half the spare
                ' height.
                e.Graphics.DrawString(strText, fnt, Brushes.Black, e.Bounds.X, e.Bounds.Y + (e.Bounds.Height - szStr.Height) / 2.0F)
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub


#End Region


End Class
