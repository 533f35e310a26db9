''' <summary>
''' Builds EAN-13 bar patterns from a country, manufacturer and product code and paints them, with
''' label text, onto a GDI+ Graphics whose world units are millimetres. Each draw method first
''' recomputes the check digit and joins the codes into one digit string. It encodes the first seven
''' digits through ConvertLeftPattern, where the leading digit picks a parity scheme, and the rest
''' through ConvertToDigitPatterns with the right-hand table, then wraps them in quiet zones and
''' guards to get a 113-module string. One rectangle is filled per '1' module, and the digits and
''' caller text are then placed with offsets specific to each label layout. Graphics state is saved
''' first and restored last, and several variants rotate the world to print labels upside down or
''' sideways; CreateBitmap renders the plain layout into a new bitmap sized from Width, Height and
''' Scale.
''' </summary>
Public Class Ean13_plus

    ''' <summary>
    ''' Returned by Name; nothing in the class changes it.
    ''' </summary>
    Private _sName As String = "EAN13"
    ''' <summary>
    ''' Inclusive bounds that the Scale setter enforces; any value outside 0.6 to 2.0 makes the
    ''' setter throw.
    ''' </summary>
    Private _fMinimumAllowableScale As Single = 0.6F
    Private _fMaximumAllowableScale As Single = 2.0F

    ''' <summary>
    ''' Default barcode size in millimetres. Draw methods split Width*Scale into 113 modules, so at
    ''' Scale 1 each bar module is 37.29/113 ≈ 0.33 mm wide.
    ''' </summary>
    Private _fWidth As Single = 37.29
    Private _fHeight As Single = 25.93
    ''' <summary>
    ''' Point size of the digit font. It is multiplied by Scale and MmMoiPt, so 8 pt at Scale 1
    ''' becomes 8 × 25.4/72 ≈ 2.82 world millimetres.
    ''' </summary>
    Private _fFontSize As Single = 8
    ''' <summary>
    ''' Multiplies Width, Height and every font size in the draw methods and in CreateBitmap;
    ''' changed only through the range-checked Scale setter.
    ''' </summary>
    Private _fScale As Single = 1.0F
    ''' <summary>
    ''' Millimetres per point. The drawing works in millimetres through the world transform, not
    ''' PageUnit, because Mono's libgdiplus places and measures text in device pixels whatever the
    ''' PageUnit; fonts are therefore given in world units.
    ''' </summary>
    Private Const MmMoiPt As Single = 25.4F / 72
    ''' <summary>
    ''' Each table is indexed by a digit value 0–9 and holds a seven-character module string, with
    ''' '1' a dark module. The two left tables serve the six digits after the leading one, as chosen
    ''' by the parity scheme, and _aRight serves every digit from index 7 on.
    ''' </summary>
    Private _aOddLeft() As String = {"0001101", "0011001", "0010011", "0111101", "0100011", "0110001", "0101111", "0111011", "0110111", "0001011"}
    Private _aEvenLeft() As String = {"0100111", "0110011", "0011011", "0100001", "0011101", "0111001", "0000101", "0010001", "0001001", "0010111"}
    Private _aRight() As String = {"1110010", "1100110", "1101100", "1000010", "1011100", "1001110", "1010000", "1000100", "1001000", "1110100"}


    ''' <summary>
    ''' Nine light modules are placed at both ends. With 13 digits the full string is
    ''' 9+3+42+5+42+3+9 = 113 modules, which is why every draw method divides the width by 113.
    ''' </summary>
    Private _sQuiteZone As String = "000000000"
    ''' <summary>
    ''' Used at both ends of the pattern, since the format string repeats placeholder {1}.
    ''' </summary>
    Private _sLeadTail As String = "101"
    ''' <summary>
    ''' Placed between the left-half and right-half digit patterns.
    ''' </summary>
    Private _sSeparator As String = "01010"
    ''' <summary>
    ''' Two-digit default; the setter left-pads shorter values with zeros.
    ''' </summary>
    Private _sCountryCode As String = "00"

    ''' <summary>
    ''' Not initialised. It must be set to digits before any draw or checksum call, because both
    ''' concatenate it and convert each character to a number.
    ''' </summary>
    Private _sManufacturerCode As String
    Private _sProductCode As String
    ''' <summary>
    ''' Stored as text; each draw method replaces it by recalculation before use.
    ''' </summary>
    Private _sChecksumDigit As String

    ''' <summary>
    ''' Leaves the manufacturer and product codes unset, so they must be assigned before drawing.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Country defaults to "00" and the check digit is computed at once, so both codes must be
    ''' digits-only or Convert.ToInt32 throws here.
    ''' </summary>
    Public Sub New(ByVal mfgNumber As String, ByVal productId As String)
        CountryCode = "00"
        Me.ManufacturerCode = mfgNumber
        Me.ProductCode = productId
        CalculateChecksumDigit()
    End Sub

    Public Sub New(ByVal countryCode As String, ByVal mfgNumber As String, ByVal productId As String)
        Me.CountryCode = countryCode
        Me.ManufacturerCode = mfgNumber
        Me.ProductCode = productId
        CalculateChecksumDigit()
    End Sub

    ''' <summary>
    ''' The given check digit is only range-checked, not compared with the codes. Every draw method
    ''' calls CalculateChecksumDigit first, so this value is replaced at drawing time.
    ''' </summary>
    Public Sub New(ByVal countryCode As String, ByVal mfgNumber As String, ByVal productId As String, ByVal checkDigit As String)
        Me.CountryCode = countryCode
        Me.ManufacturerCode = mfgNumber
        Me.ProductCode = productId
        Me.ChecksumDigit = checkDigit
    End Sub

#Region "Draw Barcode"
    ''' <summary>
    ''' Prints an upside-down label: bars, the right-hand digits, sp and Giasp are drawn in a world
    ''' rotated 180° about a row-dependent origin. The world is then reset so tenDN and GhiChu print
    ''' upright. Inside the rotated part the offsets letrai, letren and giua2tem are subtracted, and
    ''' outside they are added; under a 180° rotation both shift the page content the same way.
    ''' </summary>
    Public Sub DrawEan13Barcode2(ByVal g As Graphics, ByVal pt As Point, ByVal Giasp As String, ByVal sp As String, ByVal tenDN As String, ByVal GhiChu As String, ByVal row As Integer, ByVal letrai As Integer, ByVal letren As Integer, ByVal giua2tem As Integer)
        Dim nWidth As Single
        Dim nHeight As Single
        Dim nRatio As Single
        Dim nCurrX As Single
        Dim sLeft As String
        Dim sMiddle As String
        Dim sCodes As System.Text.StringBuilder
        Dim sRight As String
        Dim sCompleteCodes As System.Text.StringBuilder
        Dim sTemp As String
        Dim AF As Single
        Dim sfNummay, sfTenDN, sfNSX As StringFormat
        Dim fontgiasp, fontsp, fontGhiChu As Font
        Dim FontsizeTuyChon, FontSizeGiasp, FontSizeMaSP, FontSizeTenDn, FontSizeTenKhac As Font
        nWidth = Me.Width * Me.Scale
        nHeight = Me.Height * Me.Scale
        ' Width of one module: 113 modules across the scaled width.
        nRatio = nWidth / 113.0F
        'set barcode print settings
        Dim state As System.Drawing.Drawing2D.GraphicsState

        'Save the Current state for graphics object
        state = g.Save()
        ' Pixel page units plus a DpiX/25.4 scale make one world unit one device millimetre, so
        ' every coordinate below is in millimetres; at 300 dpi, 1 mm is about 11.81 pixels.
        g.PageUnit = GraphicsUnit.Pixel
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        ' Set brush for the barcode text
        Dim oBrush As New SolidBrush(Color.Black)


        Dim nX As Single = 0
        sCodes = New System.Text.StringBuilder

        sCompleteCodes = New System.Text.StringBuilder

        Dim startX As Single = pt.X
        Dim startY As Single = pt.Y
        Dim nY As Single = 0
        nX = startX
        ' Font sizes are points (MmMoiPt mm each) in the millimetre world units, and only Scale changes them.
        fontsp = New Font("Arial", (_fFontSize * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontgiasp = New Font("Arial", (7 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        FontsizeTuyChon = New Font("Arial", (7.5F * Me.Scale) * MmMoiPt, FontStyle.Bold, GraphicsUnit.World)
        FontSizeGiasp = New Font("Arial", (8 * Me.Scale) * MmMoiPt, FontStyle.Bold, GraphicsUnit.World)
        FontSizeTenDn = New Font("Arial", (7.5F * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)


        ' Recomputed so the printed digit always matches the current codes, overwriting any value
        ' given to a constructor.
        CalculateChecksumDigit()

        ' Yields country (padded to at least two), manufacturer, product and check digit. The
        ' Substring(0, 7) below throws if the total is under seven characters, and only a
        ' 13-character total gives exactly 113 modules.
        sCodes.AppendFormat("{0}{1}{2}{3}", Me.CountryCode, Me.ManufacturerCode, Me.ProductCode, Me.ChecksumDigit)

        sMiddle = sCodes.ToString()

        'Parse the left
        sLeft = ""
        ' The first seven characters are the leading digit, which chooses the parity scheme, plus
        ' the six digits it encodes.
        sLeft = ConvertLeftPattern(sMiddle.Substring(0, 7))

        'Parse the right
        sCompleteCodes.AppendFormat("{0}{1}{2}{3}{4}{1}{0}", _sQuiteZone, _sLeadTail, sLeft, _sSeparator, ConvertToDigitPatterns(sMiddle.Substring(7), _aRight))

        ' The loop below reads this snapshot one character at a time; each character is one
        ' module.
        sTemp = sCompleteCodes.ToString()
        ' Calculate the height of the string
        Dim stringHeight As Single = g.MeasureString(sTemp, fontsp).Height

        Dim nFor As Integer
        Dim sSize As SizeF
        Dim pts As PointF
        ' Maps a sheet row to a vertical origin in millimetres: row 1 gives 41, row 2 gives 41×2 +
        ' 13 = 95, and row 3 gives 123 + 26 = 149, so rows are 54 mm apart after the first.
        If row <> 1 Then
            row = 41 * row + 13 * (row - 1)
        Else
            row = 41
        End If

        ' Translation comes before rotation, so the origin moves to (83, row) mm and the 180° turn
        ' happens about it. Increasing world x then runs leftward on the page and increasing y
        ' upward.
        g.TranslateTransform(83, row)
        g.RotateTransform(180)

        ' Every module advances nX by one module width; only '1' modules are painted.
        For nFor = 0 To sCompleteCodes.Length - 1
            If sTemp.Substring(nFor, 1) = "1" Then
                ' Records the x of the first dark module. The first '1' follows the nine
                ' quiet-zone zeros, so startX becomes pt.X + 9·nRatio and the test fails
                ' afterward.
                If startX = pt.X Then
                    startX = nX
                End If

                ' Bar height is three quarters of what remains after subtracting one line of digit
                ' text from the scaled height.
                g.FillRectangle(oBrush, nX - 5 - letrai - giua2tem, startY + 13 - letren, nRatio, Single.Parse(CStr((nHeight - stringHeight) * 0.75)))

            End If
            nX += nRatio

            AF = nX
        Next

        nX = startX - g.MeasureString(Me.CountryCode.Substring(0, 1), fontsp).Width

        nY = startY + (nHeight - stringHeight)

        'First group of digits
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        ' The two measured strings are both the first digit, so they cancel, leaving startX +
        ' 43·nRatio minus the width of digits 1–6; the next line stores this in AF.
        nX = nX + (g.MeasureString(sMiddle.Substring(0, 1), fontsp).Width + 43 * nRatio - sSize.Width)

        'Second group of digits
        AF = nX
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (sSize.Width + 11 * nRatio)
        nY -= 2

        'Prepare formatter
        sfTenDN = New StringFormat
        sfTenDN.Alignment = StringAlignment.Center
        sfTenDN.LineAlignment = StringAlignment.Center
        sfTenDN.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical

        sfNummay = New StringFormat
        sfNummay.Alignment = StringAlignment.Center
        sfNummay.LineAlignment = StringAlignment.Center

        sfNSX = New StringFormat
        sfNSX.Alignment = StringAlignment.Near
        sfNSX.LineAlignment = StringAlignment.Center

        ' Prints every digit from index 7 on, centred 9 mm right of the label centre in the
        ' rotated frame.
        g.DrawString(sMiddle.Substring(7), fontsp, oBrush, New PointF(pt.X + CInt(nWidth / 2) + 9 - 5 - letrai - giua2tem, startY + 19 - letren), sfNummay)
        If sp <> "" Then
            g.DrawString(sp, fontgiasp, oBrush, New PointF(pt.X + CInt(nWidth / 2) - 5 - letrai - giua2tem, startY + 10 - letren), sfNummay)
        End If

        If Giasp <> "" Then
            ' Giasp is centred a fifth of the width past AF, so its place follows the measured
            ' width of digits 1–6.
            g.DrawString(Giasp, FontSizeGiasp, oBrush, New PointF(AF + CInt(nWidth / 5) - 5 - letrai - giua2tem, startY + 19 - letren), sfNummay)
        End If

        ' ResetTransform clears both the rotation and the millimetre scale while PageUnit stays
        ' Pixel, so the scale is applied again to keep millimetre coordinates.
        g.ResetTransform()
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        g.TranslateTransform(0, 0)
        g.RotateTransform(0)
        If tenDN <> "" Then
            ' Split receives vbCrLf as a whole string, so it splits on each full line break.
            Dim s() As String = tenDN.Split(New String() {vbCrLf}, StringSplitOptions.None)
            If s.Length > 1 Then
                ' With "A" + vbCrLf + "B", s is {"A", "B"}: "B" is removed and the rest trimmed to
                ' "A". "B" is drawn in bold at +5 mm and "A" at the start line.
                tenDN = tenDN.Replace(s(s.Length - 1), "").Trim()
                g.DrawString(s(s.Length - 1), FontsizeTuyChon, oBrush, New PointF(pt.X + CInt(nWidth / 2) - 0.7 + letrai, startY + 5 + letren), sfNummay)
            End If
            g.DrawString(tenDN, FontSizeTenDn, oBrush, New PointF(pt.X + CInt(nWidth / 2) - 0.7 + letrai, startY + 1 - 1 + letren), sfNummay)
        End If
        If GhiChu <> "" Then
            g.DrawString(GhiChu, fontgiasp, oBrush, New PointF(pt.X - 2 + 2 + letrai, startY + 4 + 1 + letren), sfNSX)
        End If
        ' Each font, brush and format created here is released before the state is restored.
        oBrush.Dispose() : fontsp.Dispose() : fontgiasp.Dispose() : FontsizeTuyChon.Dispose() : FontSizeGiasp.Dispose() : FontSizeTenDn.Dispose()
        sfTenDN.Dispose() : sfNummay.Dispose() : sfNSX.Dispose()
        ' Restore the state
        g.Restore(state)
        ' Restore brings back the saved transform, and ResetTransform then sets it to identity, so
        ' the caller's world transform does not survive this call.
        g.ResetTransform()
    End Sub
    ''' <summary>
    ''' Draws an upright label with no rotation, adding all three offsets to every position. Digits
    ''' from index 7 go under the bars, sp sits 3 mm above pt, tenDN runs vertically down the left
    ''' edge, and Giasp goes right of AF; the offsets default to 0.
    ''' </summary>
    Public Sub DrawEan13Barcode(ByVal g As Graphics, ByVal pt As Point, ByVal Giasp As String, ByVal sp As String, ByVal tenDN As String, Optional ByVal letrai As Integer = 0, Optional ByVal letren As Integer = 0, Optional ByVal giua2tem As Integer = 0)
        Dim nWidth As Single
        Dim nHeight As Single
        Dim nRatio As Single
        Dim nCurrX As Single
        Dim sLeft As String
        Dim sMiddle As String
        Dim sCodes As System.Text.StringBuilder
        Dim sRight As String
        Dim sCompleteCodes As System.Text.StringBuilder
        Dim sTemp As String
        Dim AF As Single
        Dim sfNummay, sfTenDN, sfNSX As StringFormat
        Dim fontgiasp, fontsp As Font
        nWidth = Me.Width * Me.Scale
        nHeight = Me.Height * Me.Scale
        nRatio = nWidth / 113.0F
        'set barcode print settings
        Dim state As System.Drawing.Drawing2D.GraphicsState

        'Save the Current state for graphics object
        state = g.Save()
        g.PageUnit = GraphicsUnit.Pixel
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        ' Set brush for the barcode text
        Dim oBrush As New SolidBrush(Color.Black)


        Dim nX As Single = 0
        sCodes = New System.Text.StringBuilder

        sCompleteCodes = New System.Text.StringBuilder

        Dim startX As Single = pt.X
        Dim startY As Single = pt.Y
        Dim nY As Single = 0
        nX = startX
        fontsp = New Font("Arial", (_fFontSize * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontgiasp = New Font("Arial", (7 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)


        CalculateChecksumDigit()

        sCodes.AppendFormat("{0}{1}{2}{3}", Me.CountryCode, Me.ManufacturerCode, Me.ProductCode, Me.ChecksumDigit)

        sMiddle = sCodes.ToString()

        'Parse the left
        sLeft = ""
        sLeft = ConvertLeftPattern(sMiddle.Substring(0, 7))

        'Parse the right
        sCompleteCodes.AppendFormat("{0}{1}{2}{3}{4}{1}{0}", _sQuiteZone, _sLeadTail, sLeft, _sSeparator, ConvertToDigitPatterns(sMiddle.Substring(7), _aRight))

        sTemp = sCompleteCodes.ToString()
        ' Calculate the height of the string
        Dim stringHeight As Single = g.MeasureString(sTemp, fontsp).Height

        Dim nFor As Integer
        Dim sSize As SizeF
        Dim pts As PointF

        For nFor = 0 To sCompleteCodes.Length - 1
            If sTemp.Substring(nFor, 1) = "1" Then
                If startX = pt.X Then
                    startX = nX
                End If

                ' Bars start at startY with no vertical shift, unlike the rotated layouts that add
                ' 13 mm.
                g.FillRectangle(oBrush, nX + letrai + giua2tem, startY + letren, nRatio, Single.Parse(CStr((nHeight - stringHeight) * 0.75)))

            End If
            nX += nRatio

            AF = nX
        Next

        nX = startX - g.MeasureString(Me.CountryCode.Substring(0, 1), fontsp).Width

        ' Top of the text band: the scaled height minus one line of digit text. It is lowered 2 mm
        ' below, so digits are centred at startY + nHeight − stringHeight − 1.
        nY = startY + (nHeight - stringHeight)

        'First group of digits
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (g.MeasureString(sMiddle.Substring(0, 1), fontsp).Width + 43 * nRatio - sSize.Width)

        'Second group of digits
        AF = nX
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (sSize.Width + 11 * nRatio)
        nY -= 2

        'Prepare formatter
        sfTenDN = New StringFormat
        sfTenDN.Alignment = StringAlignment.Center
        sfTenDN.LineAlignment = StringAlignment.Center
        ' Vertical, right-to-left layout, used for tenDN so the text runs down the label side.
        sfTenDN.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical

        sfNummay = New StringFormat

        sfNummay.Alignment = StringAlignment.Center
        sfNummay.LineAlignment = StringAlignment.Center

        g.DrawString(sMiddle.Substring(7), fontsp, oBrush, New PointF(pt.X + CInt(nWidth / 2) + 9 + letrai + giua2tem, nY + 1 + letren), sfNummay)
        If sp <> "" Then
            g.DrawString(sp, fontgiasp, oBrush, New PointF(pt.X + CInt(nWidth / 2) + letrai + giua2tem, pt.Y - 3 + letren), sfNummay)
        End If

        If Giasp <> "" Then


        End If

        If tenDN <> "" Then
            ' tenDN is centred 1 mm in from the left and a third of the way down the scaled
            ' height.
            g.DrawString(tenDN, fontgiasp, oBrush, New PointF(pt.X + 1 + letrai + giua2tem, pt.Y + CInt(nHeight / 3) + letren), sfTenDN)
        End If
        If Giasp <> "" Then
            g.DrawString(Giasp, fontgiasp, oBrush, New PointF(AF + CInt(nWidth / 5) + letrai + giua2tem, nY + 1 + letren), sfNummay)
        End If
        oBrush.Dispose() : fontsp.Dispose() : fontgiasp.Dispose()

        ' Restore the state
        g.Restore(state)
    End Sub
    ''' <summary>
    ''' Prints a sideways barcode, rotated 90°, in one of two columns, then resets the world and
    ''' writes an upright block with weight, unit price, total, tenDN and today's date. row and col
    ''' are reused to hold millimetre offsets.
    ''' </summary>
    Public Sub DrawEan13Barcode_TichHop(ByVal g As Graphics, ByVal pt As Point, ByVal Giasp As String, ByVal sp As String, ByVal tenDN As String, ByVal GhiChu As String, ByVal KhoiLuong As Double, ByVal DonGia As Double, ByVal ThanhTien As Double, ByVal row As Integer, ByVal col As Integer)
        Dim nWidth As Single
        Dim nHeight As Single
        Dim nRatio As Single
        Dim nCurrX As Single
        Dim sLeft As String
        Dim sMiddle As String
        Dim sCodes As System.Text.StringBuilder
        Dim sRight As String
        Dim sCompleteCodes As System.Text.StringBuilder
        Dim sTemp As String
        Dim AF As Single
        Dim sfNummay, sfTenDN, sfNSX As StringFormat
        Dim fontgiasp, fontsp, fontGhiChu, fontKhoiLuong, fontDonGia, fontThanhTien, fontTenDn As Font
        nWidth = Me.Width * Me.Scale
        nHeight = Me.Height * Me.Scale
        nRatio = nWidth / 113.0F
        'set barcode print settings
        Dim state As System.Drawing.Drawing2D.GraphicsState

        'Save the Current state for graphics object
        state = g.Save()
        g.PageUnit = GraphicsUnit.Pixel
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        ' Set brush for the barcode text
        Dim oBrush As New SolidBrush(Color.Black)


        Dim nX As Single = 0
        sCodes = New System.Text.StringBuilder

        sCompleteCodes = New System.Text.StringBuilder

        Dim startX As Single = pt.X
        Dim startY As Single = pt.Y
        Dim nY As Single = 0
        nX = startX
        fontsp = New Font("Arial", (_fFontSize * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontgiasp = New Font("Arial", (7 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontKhoiLuong = New Font("Arial", (8 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontDonGia = New Font("Arial", (10 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontThanhTien = New Font("Arial", (14 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontTenDn = New Font("Arial", (10 * Me.Scale) * MmMoiPt, FontStyle.Bold, GraphicsUnit.World)

        CalculateChecksumDigit()

        sCodes.AppendFormat("{0}{1}{2}{3}", Me.CountryCode, Me.ManufacturerCode, Me.ProductCode, Me.ChecksumDigit)

        sMiddle = sCodes.ToString()

        'Parse the left
        sLeft = ""
        sLeft = ConvertLeftPattern(sMiddle.Substring(0, 7))

        'Parse the right
        sCompleteCodes.AppendFormat("{0}{1}{2}{3}{4}{1}{0}", _sQuiteZone, _sLeadTail, sLeft, _sSeparator, ConvertToDigitPatterns(sMiddle.Substring(7), _aRight))

        sTemp = sCompleteCodes.ToString()
        ' Calculate the height of the string
        Dim stringHeight As Single = g.MeasureString(sTemp, fontsp).Height

        Dim nFor As Integer
        Dim sSize As SizeF
        Dim pts As PointF
        ' Row 1 gives −5 and row n gives −5n, so row 3 gives −15; an odd column below replaces it
        ' with −43 whatever the row.
        If row <> 1 Then
            row = (-5) * row
        Else
            row = -5
        End If
        If col Mod 2 = 0 Then
            col = 30
        Else
            col = 80
            row = -43
        End If
        ' After this 90° rotation, world x runs down the page and world y runs leftward, so the
        ' bar loop stacks bars downward.
        g.TranslateTransform(col, row)
        g.RotateTransform(90)

        For nFor = 0 To sCompleteCodes.Length - 1
            If sTemp.Substring(nFor, 1) = "1" Then
                If startX = pt.X Then
                    startX = nX
                End If

                g.FillRectangle(oBrush, nX - 2, startY + 13, nRatio, Single.Parse(CStr((nHeight - stringHeight) * 0.75)))

            End If
            nX += nRatio

            AF = nX
        Next

        nX = startX - g.MeasureString(Me.CountryCode.Substring(0, 1), fontsp).Width

        nY = startY + (nHeight - stringHeight)

        'First group of digits
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (g.MeasureString(sMiddle.Substring(0, 1), fontsp).Width + 43 * nRatio - sSize.Width)

        'Second group of digits
        AF = nX
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (sSize.Width + 11 * nRatio)
        nY -= 2

        'Prepare formatter
        sfTenDN = New StringFormat
        sfTenDN.Alignment = StringAlignment.Center
        sfTenDN.LineAlignment = StringAlignment.Center
        sfTenDN.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical

        sfNummay = New StringFormat
        sfNummay.Alignment = StringAlignment.Center
        sfNummay.LineAlignment = StringAlignment.Center

        sfNSX = New StringFormat
        sfNSX.Alignment = StringAlignment.Near
        sfNSX.LineAlignment = StringAlignment.Center
        Dim s As String = sMiddle.Substring(7, 5)
        ' Needs sMiddle of at least 13 characters, or Substring throws. It prints the zero-based
        ' slices 0, 1–6, 7–11 and 12, each separated by two spaces.
        g.DrawString(sMiddle.Substring(0, 1) + "  " + sMiddle.Substring(1, 6) + "  " + sMiddle.Substring(7, 5) + "  " + sMiddle.Substring(12, 1), fontsp, oBrush, New PointF(pt.X + CInt(nWidth / 2) - 2, startY + 19.5), sfNummay)

        g.ResetTransform()
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        g.TranslateTransform(0, 0)
        g.RotateTransform(0)
        ' By now col is 30 or 80; the text block starts at pt.X + 5 for the even column and pt.X +
        ' 17 for the odd one.
        If col <> 80 Then
            col = 5
        Else
            col = 17
        End If
        If sp <> "" Then
            g.DrawString(sp, fontDonGia, oBrush, New PointF(pt.X + col, startY - 2), sfNSX)
        End If
        ' "#,0.###" shows group separators and up to three decimals, so 1234.5 prints as 1,234.5
        ' in a culture using commas and points.
        g.DrawString("K.lượng(kg)" + vbNewLine + "   " + String.Format("{0:#,0.###}", KhoiLuong), fontKhoiLuong, oBrush, New PointF(pt.X + col, startY + 4), sfNSX)
        ' "###,###" prints no decimals, so 25000 becomes 25,000 in a culture using commas.
        g.DrawString("Đơn giá(vnd)" + vbNewLine + "   " + Format(DonGia, "###,###"), fontKhoiLuong, oBrush, New PointF(pt.X + col + 20, startY + 4), sfNSX)
        g.DrawString("Tổng tiền (vnđ)", fontKhoiLuong, oBrush, New PointF(pt.X + col, startY + 10), sfNSX)
        g.DrawString("   " + Format(ThanhTien, "###,###"), fontThanhTien, oBrush, New PointF(pt.X + col, startY + 15), sfNSX)
        g.DrawString(tenDN, fontTenDn, oBrush, New PointF(pt.X + col, startY + 20), sfNSX)
        ' Prints the current system date as day/month/year.
        g.DrawString(Date.Now.ToString("dd/MM/yyyy"), fontKhoiLuong, oBrush, New PointF(pt.X + col + 22, startY + 20), sfNSX)
        oBrush.Dispose() : fontsp.Dispose() : fontgiasp.Dispose() : fontKhoiLuong.Dispose() : fontDonGia.Dispose() : fontThanhTien.Dispose() : fontTenDn.Dispose()
        ' As in the other rotated layouts, the world transform is left at identity on return.
        g.Restore(state)
        g.ResetTransform()
    End Sub
    ''' <summary>
    ''' Same layout as DrawEan13Barcode, but the caption font is 8 pt instead of 7 and Giasp sits a
    ''' seventh of the width past AF instead of a fifth.
    ''' </summary>
    Public Sub DrawEan13_2temkl(ByVal g As Graphics, ByVal pt As Point, ByVal Giasp As String, ByVal sp As String, ByVal tenDN As String, ByVal letrai As Integer, ByVal letren As Integer, ByVal giua2tem As Integer)
        Dim nWidth As Single
        Dim nHeight As Single
        Dim nRatio As Single
        Dim nCurrX As Single
        Dim sLeft As String
        Dim sMiddle As String
        Dim sCodes As System.Text.StringBuilder
        Dim sRight As String
        Dim sCompleteCodes As System.Text.StringBuilder
        Dim sTemp As String
        Dim AF As Single
        Dim sfNummay, sfTenDN, sfNSX As StringFormat
        Dim fontgiasp, fontsp As Font
        nWidth = Me.Width * Me.Scale
        nHeight = Me.Height * Me.Scale
        nRatio = nWidth / 113.0F
        'set barcode print settings
        Dim state As System.Drawing.Drawing2D.GraphicsState

        'Save the Current state for graphics object
        state = g.Save()
        g.PageUnit = GraphicsUnit.Pixel
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        ' Set brush for the barcode text
        Dim oBrush As New SolidBrush(Color.Black)


        Dim nX As Single = 0
        sCodes = New System.Text.StringBuilder

        sCompleteCodes = New System.Text.StringBuilder

        Dim startX As Single = pt.X
        Dim startY As Single = pt.Y
        Dim nY As Single = 0
        nX = startX
        fontsp = New Font("Arial", (_fFontSize * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontgiasp = New Font("Arial", (8 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)

        CalculateChecksumDigit()

        sCodes.AppendFormat("{0}{1}{2}{3}", Me.CountryCode, Me.ManufacturerCode, Me.ProductCode, Me.ChecksumDigit)

        sMiddle = sCodes.ToString()

        'Parse the left
        sLeft = ""
        sLeft = ConvertLeftPattern(sMiddle.Substring(0, 7))

        'Parse the right
        sCompleteCodes.AppendFormat("{0}{1}{2}{3}{4}{1}{0}", _sQuiteZone, _sLeadTail, sLeft, _sSeparator, ConvertToDigitPatterns(sMiddle.Substring(7), _aRight))

        sTemp = sCompleteCodes.ToString()
        ' Calculate the height of the string
        Dim stringHeight As Single = g.MeasureString(sTemp, fontsp).Height

        Dim nFor As Integer
        Dim sSize As SizeF
        Dim pts As PointF


        For nFor = 0 To sCompleteCodes.Length - 1
            If sTemp.Substring(nFor, 1) = "1" Then
                If startX = pt.X Then
                    startX = nX
                End If

                ' Bars are placed exactly as in DrawEan13Barcode, so the two methods line up when
                ' called with the same offsets.
                g.FillRectangle(oBrush, nX + letrai + giua2tem, startY + letren, nRatio, Single.Parse(CStr((nHeight - stringHeight) * 0.75)))

            End If
            nX += nRatio

            AF = nX
        Next

        nX = startX - g.MeasureString(Me.CountryCode.Substring(0, 1), fontsp).Width

        nY = startY + (nHeight - stringHeight)

        'First group of digits
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (g.MeasureString(sMiddle.Substring(0, 1), fontsp).Width + 43 * nRatio - sSize.Width)

        'Second group of digits
        AF = nX
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (sSize.Width + 11 * nRatio)
        nY -= 2

        'Prepare formatter
        sfTenDN = New StringFormat
        sfTenDN.Alignment = StringAlignment.Center
        sfTenDN.LineAlignment = StringAlignment.Center
        sfTenDN.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical

        sfNummay = New StringFormat
        sfNummay.Alignment = StringAlignment.Center
        sfNummay.LineAlignment = StringAlignment.Center

        g.DrawString(sMiddle.Substring(7), fontsp, oBrush, New PointF(pt.X + CInt(nWidth / 2) + 9 + letrai + giua2tem, nY + 1 + letren), sfNummay)
        If sp <> "" Then
            g.DrawString(sp, fontgiasp, oBrush, New PointF(pt.X + CInt(nWidth / 2) + letrai + giua2tem, pt.Y - 3 + letren), sfNummay)
        End If

        If Giasp <> "" Then

        End If

        If tenDN <> "" Then
            g.DrawString(tenDN, fontgiasp, oBrush, New PointF(pt.X + 1 + letrai + giua2tem, pt.Y + CInt(nHeight / 3) + letren), sfTenDN)
        End If
        If Giasp <> "" Then
            g.DrawString(Giasp, fontgiasp, oBrush, New PointF(AF + CInt(nWidth / 7) + letrai + giua2tem, nY + 1 + letren), sfNummay)
        End If
        oBrush.Dispose() : fontsp.Dispose() : fontgiasp.Dispose() : sfTenDN.Dispose() : sfNummay.Dispose()
        ' Restore the state
        g.Restore(state)
    End Sub
    ''' <summary>
    ''' Same upside-down layout and row mapping as DrawEan13Barcode2, without the offset parameters.
    ''' After the reset, tenDN prints in 8 pt and GhiChu in 7 pt, both centred upright above the
    ''' label.
    ''' </summary>
    Public Sub DrawEan13Barcode_TempT(ByVal g As Graphics, ByVal pt As Point, ByVal Giasp As String, ByVal sp As String, ByVal tenDN As String, ByVal GhiChu As String, ByVal row As Integer)
        Dim nWidth As Single
        Dim nHeight As Single
        Dim nRatio As Single
        Dim nCurrX As Single
        Dim sLeft As String
        Dim sMiddle As String
        Dim sCodes As System.Text.StringBuilder
        Dim sRight As String
        Dim sCompleteCodes As System.Text.StringBuilder
        Dim sTemp As String
        Dim AF As Single
        Dim sfNummay, sfTenDN, sfNSX As StringFormat
        Dim fontgiasp, fontsp, fontGhiChu As Font
        nWidth = Me.Width * Me.Scale
        nHeight = Me.Height * Me.Scale
        nRatio = nWidth / 113.0F
        'set barcode print settings
        Dim state As System.Drawing.Drawing2D.GraphicsState

        'Save the Current state for graphics object
        state = g.Save()
        g.PageUnit = GraphicsUnit.Pixel
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        ' Set brush for the barcode text
        Dim oBrush As New SolidBrush(Color.Black)


        Dim nX As Single = 0
        sCodes = New System.Text.StringBuilder

        sCompleteCodes = New System.Text.StringBuilder

        Dim startX As Single = pt.X
        Dim startY As Single = pt.Y
        Dim nY As Single = 0
        nX = startX
        fontsp = New Font("Arial", (_fFontSize * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontgiasp = New Font("Arial", (7 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)
        fontGhiChu = New Font("Arial", (8 * Me.Scale) * MmMoiPt, FontStyle.Regular, GraphicsUnit.World)

        CalculateChecksumDigit()

        sCodes.AppendFormat("{0}{1}{2}{3}", Me.CountryCode, Me.ManufacturerCode, Me.ProductCode, Me.ChecksumDigit)

        sMiddle = sCodes.ToString()

        'Parse the left
        sLeft = ""
        sLeft = ConvertLeftPattern(sMiddle.Substring(0, 7))

        'Parse the right
        sCompleteCodes.AppendFormat("{0}{1}{2}{3}{4}{1}{0}", _sQuiteZone, _sLeadTail, sLeft, _sSeparator, ConvertToDigitPatterns(sMiddle.Substring(7), _aRight))

        sTemp = sCompleteCodes.ToString()
        ' Calculate the height of the string
        Dim stringHeight As Single = g.MeasureString(sTemp, fontsp).Height

        Dim nFor As Integer
        Dim sSize As SizeF
        Dim pts As PointF
        ' Same spacing as DrawEan13Barcode2: row 2 gives 95 mm and row 3 gives 149 mm.
        If row <> 1 Then
            row = 41 * row + 13 * (row - 1)
        Else
            row = 41
        End If

        g.TranslateTransform(83, row)
        g.RotateTransform(180)

        For nFor = 0 To sCompleteCodes.Length - 1
            If sTemp.Substring(nFor, 1) = "1" Then
                If startX = pt.X Then
                    startX = nX
                End If

                g.FillRectangle(oBrush, nX, startY + 13, nRatio, Single.Parse(CStr((nHeight - stringHeight) * 0.75)))

            End If
            nX += nRatio

            AF = nX
        Next

        nX = startX - g.MeasureString(Me.CountryCode.Substring(0, 1), fontsp).Width

        nY = startY + (nHeight - stringHeight)

        'First group of digits
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (g.MeasureString(sMiddle.Substring(0, 1), fontsp).Width + 43 * nRatio - sSize.Width)

        'Second group of digits
        AF = nX
        sSize = g.MeasureString(sMiddle.Substring(1, 6), fontsp)
        nX = nX + (sSize.Width + 11 * nRatio)
        nY -= 2

        'Prepare formatter
        sfTenDN = New StringFormat
        sfTenDN.Alignment = StringAlignment.Center
        sfTenDN.LineAlignment = StringAlignment.Center
        sfTenDN.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical

        sfNummay = New StringFormat
        sfNummay.Alignment = StringAlignment.Center
        sfNummay.LineAlignment = StringAlignment.Center

        sfNSX = New StringFormat
        sfNSX.Alignment = StringAlignment.Near
        sfNSX.LineAlignment = StringAlignment.Center

        g.DrawString(sMiddle.Substring(7), fontsp, oBrush, New PointF(pt.X + CInt(nWidth / 2) + 9, startY + 19), sfNummay)
        If sp <> "" Then
            g.DrawString(sp, fontgiasp, oBrush, New PointF(pt.X + CInt(nWidth / 2), startY + 10), sfNummay)
        End If

        If Giasp <> "" Then
            g.DrawString(Giasp, fontsp, oBrush, New PointF(AF + CInt(nWidth / 5), startY + 19), sfNummay)
        End If
        g.ResetTransform()
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        g.TranslateTransform(0, 0)
        g.RotateTransform(0)
        If tenDN <> "" Then
            ' tenDN is centred 0.7 mm left of the label centre and 2 mm above startY; GhiChu is 4
            ' mm below startY.
            g.DrawString(tenDN, fontGhiChu, oBrush, New PointF(pt.X + CInt(nWidth / 2) - 0.7, startY - 2), sfNummay)
        End If
        If GhiChu <> "" Then
            g.DrawString(GhiChu, fontgiasp, oBrush, New PointF(pt.X + CInt(nWidth / 2) - 0.7, startY + 4), sfNummay)
        End If
        oBrush.Dispose() : fontsp.Dispose() : fontgiasp.Dispose() : fontGhiChu.Dispose() : sfTenDN.Dispose() : sfNummay.Dispose() : sfNSX.Dispose()

        ' Restore the state
        g.Restore(state)
        g.ResetTransform()
    End Sub

#End Region

    ''' <summary>
    ''' Renders the upright layout into a new bitmap the size of the scaled barcode. Texts are
    ''' empty, so only the bars and right-hand digits appear.
    ''' </summary>
    Public Function CreateBitmap(ByVal letrai As Integer, ByVal letren As Integer, ByVal giua2tem As Integer) As Bitmap

        Dim bmpWidth As Single
        Dim bmpHeight As Single
        Dim newBitMap As Bitmap
        Dim g As Graphics

        ' The pixel size is the millimetre size at a new bitmap's default resolution, the same
        ' resolution the drawing converts its millimetres through.
        Using probe As New Bitmap(1, 1)
            ' At 96 dpi and Scale 1, 37.29 / 25.4 × 96 ≈ 140.94 pixels wide, and 25.93 mm gives
            ' about 98.0 pixels high.
            bmpWidth = Me.Width * Me.Scale / 25.4F * probe.HorizontalResolution
            bmpHeight = Me.Height * Me.Scale / 25.4F * probe.VerticalResolution
        End Using

        ' CInt rounds to the nearest integer, so 140.94 becomes 141.
        newBitMap = New Bitmap(CInt(bmpWidth), CInt(bmpHeight))
        g = Graphics.FromImage(newBitMap)
        Try
            ' The Graphics object is released in Finally even if drawing throws. The bitmap is
            ' returned to the caller, who must dispose it.
            DrawEan13Barcode(g, New Point(0, 0), "", "", "", letrai, letren, giua2tem)
        Finally
            g.Dispose()
        End Try

        Return newBitMap
    End Function

    ''' <summary>
    ''' Selects the parity scheme by the leading digit and encodes the next six digits with it; the
    ''' leading digit gets no pattern of its own.
    ''' </summary>
    Private Function ConvertLeftPattern(ByVal sLeft As String) As String
        Select Case sLeft.Substring(0, 1)
            Case "0" : Return CountryCode0(sLeft.Substring(1))
            Case "1" : Return CountryCode1(sLeft.Substring(1))
            Case "2" : Return CountryCode2(sLeft.Substring(1))
            Case "3" : Return CountryCode3(sLeft.Substring(1))
            Case "4" : Return CountryCode4(sLeft.Substring(1))
            Case "5" : Return CountryCode5(sLeft.Substring(1))
            Case "6" : Return CountryCode6(sLeft.Substring(1))
            Case "7" : Return CountryCode7(sLeft.Substring(1))
            Case "8" : Return CountryCode8(sLeft.Substring(1))
            Case "9" : Return CountryCode9(sLeft.Substring(1))
            ' A non-digit leading character gives an empty left half, so the full string is
            ' shorter than 113 modules and the bars do not span the width.
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Leading digit 0 encodes all six digits with the odd table.
    ''' </summary>
    Private Function CountryCode0(ByVal sLeft As String) As String
        Return ConvertToDigitPatterns(sLeft, _aOddLeft)
    End Function

    ''' <summary>
    ''' Parity for leading 1 is odd, odd, even, odd, even, even. Every CountryCodeN needs at least
    ''' six characters or Substring throws.
    ''' </summary>
    Private Function CountryCode1(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aOddLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aEvenLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aOddLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aEvenLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aEvenLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 2 is odd, odd, even, even, odd, even.
    ''' </summary>
    Private Function CountryCode2(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aOddLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aEvenLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aEvenLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aOddLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aEvenLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 3 is odd, odd, even, even, even, odd.
    ''' </summary>
    Private Function CountryCode3(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aOddLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aEvenLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aEvenLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aEvenLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aOddLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 4 is odd, even, odd, odd, even, even.
    ''' </summary>
    Private Function CountryCode4(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aEvenLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aOddLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aOddLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aEvenLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aEvenLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 5 is odd, even, even, odd, odd, even.
    ''' </summary>
    Private Function CountryCode5(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aEvenLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aEvenLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aOddLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aOddLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aEvenLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 6 is odd, even, even, even, odd, odd.
    ''' </summary>
    Private Function CountryCode6(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aEvenLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aEvenLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aEvenLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aOddLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aOddLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 7 is odd, even, odd, even, odd, even.
    ''' </summary>
    Private Function CountryCode7(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aEvenLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aOddLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aEvenLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aOddLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aEvenLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 8 is odd, even, odd, even, even, odd.
    ''' </summary>
    Private Function CountryCode8(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aEvenLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aOddLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aEvenLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aEvenLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aOddLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Parity for leading 9 is odd, even, even, odd, even, odd; every scheme starts with odd.
    ''' </summary>
    Private Function CountryCode9(ByVal sLeft As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(0, 1), _aOddLeft)) '0
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(1, 1), _aEvenLeft)) '1
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(2, 1), _aEvenLeft)) '2
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(3, 1), _aOddLeft)) '3
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(4, 1), _aEvenLeft)) '4
        sb.Append(ConvertToDigitPatterns(sLeft.Substring(5, 1), _aOddLeft)) '5
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Concatenates one seven-module pattern per input character. "12" with _aRight gives
    ''' _aRight(1) then _aRight(2), 14 characters, and an empty input gives an empty string.
    ''' </summary>
    Private Function ConvertToDigitPatterns(ByVal inputNumber As String, ByVal patterns() As String) As String

        Dim pattern As Integer = 0
        Dim pos As Integer = 0
        Dim sb As New System.Text.StringBuilder

        While pos <= (inputNumber.Length - 1)
            ' A non-digit character makes Convert.ToInt32 throw a FormatException; one digit
            ' always gives an index from 0 to 9.
            pattern = Convert.ToInt32(inputNumber.Substring(pos, 1))
            sb.Append(patterns(pattern))
            pos += 1
        End While

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Weights each digit of country + manufacturer + product by its 1-based position from the
    ''' left: even positions count triple, odd positions once. For "400638133393" the odd positions
    ''' sum to 20 and the even to 23 × 3 = 69, 89 in all, so the check digit is 1.
    ''' </summary>
    Public Sub CalculateChecksumDigit()
        Dim sTemp As String
        sTemp = Me.CountryCode + Me.ManufacturerCode + Me.ProductCode

        Dim iSum As Integer = 0
        Dim iDigit As Integer = 0

        ' Calculate the checksum digit here.
        For i As Integer = sTemp.Length To 1 Step -1
            iDigit = Convert.ToInt32(sTemp.Substring(i - 1, 1))
            'This appears to be backwards but the 
            'EAN-13 checksum must be calculated in
            'this way.
            If i Mod 2 = 0 Then
                ' Odd
                iSum += iDigit * 3
            Else
                ' Even
                iSum += iDigit * 1
            End If
        Next

        ' The outer Mod 10 turns a remainder of 0 into check digit 0 rather than 10: a sum of 90
        ' gives 0 and 89 gives 1.
        Dim iCheckSum As Integer = (10 - (iSum Mod 10)) Mod 10
        ' Assigned through the property, whose 0–9 check always passes here.
        ChecksumDigit = iCheckSum.ToString()
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return _sName
        End Get
    End Property

    Public ReadOnly Property MinimumAllowableScale() As Single
        Get
            Return _fMinimumAllowableScale
        End Get
    End Property


    Public ReadOnly Property MaximumAllowableScale() As Single
        Get
            Return _fMaximumAllowableScale
        End Get
    End Property

    ''' <summary>
    ''' Millimetres at Scale 1; no validation, so zero or negative values reach the drawing and
    ''' bitmap sizing unchecked.
    ''' </summary>
    Public Property Width() As Single
        Get
            Return _fWidth
        End Get
        Set(ByVal Value As Single)
            _fWidth = Value
        End Set
    End Property

    Public Property Height() As Single
        Get
            Return _fHeight
        End Get
        Set(ByVal Value As Single)
            _fHeight = Value
        End Set
    End Property

    ''' <summary>
    ''' Base point size only; the drawn size is this times Scale and MmMoiPt.
    ''' </summary>
    Public ReadOnly Property FontSize() As Single
        Get
            Return _fFontSize
        End Get
    End Property

    'Making Property Scale will allow for us to apply the scale to the barcode
    Public Overloads Property Scale() As Single
        Get
            Return _fScale
        End Get
        Set(ByVal Value As Single)
            ' Both bounds are inclusive, so 0.6 and 2.0 are accepted while 0.5 throws and leaves
            ' the old scale in place.
            If Value < _fMinimumAllowableScale OrElse Value > _fMaximumAllowableScale Then
                Throw New System.Exception("Scale value out of allowable range. Value must be between " + _fMinimumAllowableScale.ToString() + " and " + _fMaximumAllowableScale.ToString())
            End If
            _fScale = Value
        End Set
    End Property

    Public Overloads Property CountryCode() As String
        Get
            Return _sCountryCode
        End Get
        Set(ByVal Value As String)
            ' Left-pads to at least two characters, so "5" becomes "05" and longer values are kept
            ' as given. A null value throws on Length.
            While Value.Length < 2
                Value = "0" + Value
            End While
            _sCountryCode = Value
        End Set
    End Property

    Public Property ManufacturerCode() As String
        Get
            Return _sManufacturerCode
        End Get
        Set(ByVal Value As String)
            ' Stored without checks; any non-digit character surfaces later as a FormatException
            ' in the checksum or pattern conversion.
            _sManufacturerCode = Value
        End Set
    End Property

    Public Property ProductCode() As String
        Get
            Return _sProductCode
        End Get
        Set(ByVal Value As String)
            ' Stored without checks, as with ManufacturerCode; its length, together with the
            ' manufacturer's, decides how many right-hand patterns are drawn.
            _sProductCode = Value
        End Set
    End Property

    Public Overloads Property ChecksumDigit() As String
        Get
            Return _sChecksumDigit
        End Get
        Set(ByVal Value As String)
            'The checksum digit must be between 0 and 9
            Dim checkDigit As Integer = Convert.ToInt32(Value)
            ' Non-numeric text throws in Convert.ToInt32 before this test. The value is stored as
            ' given, so "07" passes as 7 but adds two characters to the digit string.
            If checkDigit < 0 OrElse checkDigit > 9 Then
                Throw New System.Exception("The Check Digit must be between 0 and 9.")
            End If
            _sChecksumDigit = Value
        End Set
    End Property

End Class
