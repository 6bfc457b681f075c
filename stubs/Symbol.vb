' Stand-in for the barcode control library that src/frmDemo.vb imports (the real one can't be had):
' turns BarcodeView's Text and settings into the modules of a symbol. ZXing.Net and QRCoder encode
' what they serve; Code 11, the 2 of 5 codes without ITF, Postnet, Pharmacode and the EAN/UPC
' add-ons are small encoders written from the symbologies' published rules.
Imports System.Collections.Generic
Imports ZXing

Namespace BaiqiSoft.BarcodeControl

    Friend Class Symbol
        ' Modules(row, column); linear symbols have one row.
        Public Modules As Boolean(,)
        ' Per column, the part of the bar height a bar takes (Postnet), or Nothing for full bars.
        Public Heights As Single()
        ' Per column, True for the EAN/UPC guard bars that reach GuardHeight further down.
        Public Guards As Boolean()
        Public Caption As String = ""
        Public Is2D As Boolean
        Public Supplement As Symbol

        Private Const Code39Chars As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%"
        Private Const CodabarChars As String = "0123456789-$:/.+ABCD"
        ' The two-out-of-five digit patterns (narrow/wide) of the 2 of 5 codes.
        Private Shared ReadOnly TwoOfFive() As String = {"nnwwn", "wnnnw", "nwnnw", "wwnnn", "nnwnw", "wnwnn", "nwwnn", "nnnww", "wnnwn", "nwnwn"}
        ' Code 11: "0"-"9", "-" and the start/stop "*", as bar-space-bar-space-bar.
        Private Const Code11Chars As String = "0123456789-*"
        Private Shared ReadOnly Code11() As String = {"nnnnw", "wnnnw", "nwnnw", "wwnnn", "nnwnw", "wnwnn", "nwwnn", "nnnww", "wnnwn", "wnnnn", "nnwnn", "nnwwn"}
        ' Postnet digits, 1 for a tall bar.
        Private Shared ReadOnly PostnetBars() As String = {"11000", "00011", "00101", "00110", "01001", "01010", "01100", "10001", "10010", "10100"}
        ' EAN left-hand odd-parity (L) digit codes; the even-parity (G) codes are their mirrored complements.
        Private Shared ReadOnly EanL() As String = {"0001101", "0011001", "0010011", "0111101", "0100011", "0110001", "0101111", "0111011", "0110111", "0001011"}
        ' EAN-5 add-on parity by check digit, and EAN-2 parity by value mod 4.
        Private Shared ReadOnly Ean5Parity() As String = {"GGLLL", "GLGLL", "GLLGL", "GLLLG", "LGGLL", "LLGGL", "LLLGG", "LGLGL", "LGLLG", "LLGLG"}
        Private Shared ReadOnly Ean2Parity() As String = {"LL", "LG", "GL", "GG"}

        Public Shared Function Create(view As BarcodeView) As Symbol
            Dim text As String = view.Text
            Dim sym As New Symbol With {.Caption = text}
            Select Case view.CodeType
                Case CodeType.EAN13, CodeType.ISBN
                    sym.Caption = WithGs1Check(text, 13)
                    sym.Encode(sym.Caption, BarcodeFormat.EAN_13)
                    sym.MarkGuards(0, 2, 45, 49, 92, 94)
                    If view.ShowIndicator Then sym.Caption &= " >"
                Case CodeType.EAN8
                    sym.Caption = WithGs1Check(text, 8)
                    sym.Encode(sym.Caption, BarcodeFormat.EAN_8)
                    sym.MarkGuards(0, 2, 31, 35, 64, 66)
                    If view.ShowIndicator Then sym.Caption = "< " & sym.Caption & " >"
                Case CodeType.UPCA
                    sym.Caption = WithGs1Check(text, 12)
                    sym.Encode(sym.Caption, BarcodeFormat.UPC_A)
                    sym.MarkGuards(0, 2, 45, 49, 92, 94)
                    If view.ShowIndicator Then sym.Caption &= " >"
                Case CodeType.UPCE
                    sym.Encode(text, BarcodeFormat.UPC_E)
                    sym.MarkGuards(0, 2, 45, 50)
                    If view.ShowIndicator Then sym.Caption &= " >"
                Case CodeType.Code39, CodeType.Code39Extended
                    Dim data As String = If(view.CodeType = CodeType.Code39, text, Code39FullAscii(text))
                    RequireIn(data, Code39Chars, "Code 39")
                    If view.CheckSum Then
                        Dim sum As Integer = 0
                        For Each ch As Char In data
                            sum += Code39Chars.IndexOf(ch)
                        Next
                        data &= Code39Chars(sum Mod 43)
                        sym.Caption &= Code39Chars(sum Mod 43)
                    End If
                    sym.Encode(data, BarcodeFormat.CODE_39)
                    If view.ShowStartStopChar Then sym.Caption = "*" & sym.Caption & "*"
                Case CodeType.Code93, CodeType.Code93Extended
                    If view.CodeType = CodeType.Code93 Then RequireIn(text, Code39Chars, "Code 93")
                    sym.Encode(text, BarcodeFormat.CODE_93)
                Case CodeType.Codabar
                    Dim data As String = text.ToUpperInvariant()
                    RequireIn(data, CodabarChars.Substring(0, 16), "Codabar")
                    If view.CheckSum Then
                        ' Mod 16 over the start "A", the data and the stop "B".
                        Dim sum As Integer = CodabarChars.IndexOf("A"c) + CodabarChars.IndexOf("B"c)
                        For Each ch As Char In data
                            sum += CodabarChars.IndexOf(ch)
                        Next
                        data &= CodabarChars((16 - sum Mod 16) Mod 16)
                    End If
                    sym.Caption = If(view.ShowStartStopChar, "A" & data & "B", data)
                    sym.Encode("A" & data & "B", BarcodeFormat.CODABAR)
                Case CodeType.Code128Auto
                    sym.Encode(text, BarcodeFormat.CODE_128)
                Case CodeType.Code128A, CodeType.Code128B, CodeType.Code128C
                    sym.Encode(text, BarcodeFormat.CODE_128, EncodeHintType.FORCE_CODE_SET, view.CodeType.ToString().Substring(7))
                Case CodeType.UCCEAN128, CodeType.GS1_128
                    sym.Encode(Gs1Data(text, ChrW(&HF1)), BarcodeFormat.CODE_128, EncodeHintType.GS1_FORMAT, True)
                Case CodeType.UCCEAN14, CodeType.SSCC18
                    Dim ai As String = If(view.CodeType = CodeType.UCCEAN14, "(01)", "(00)")
                    sym.Caption = ai & WithGs1Check(text, If(view.CodeType = CodeType.UCCEAN14, 14, 18))
                    sym.Encode(Gs1Data(sym.Caption, ChrW(&HF1)), BarcodeFormat.CODE_128, EncodeHintType.GS1_FORMAT, True)
                Case CodeType.Interleaved2of5
                    sym.Caption = If(view.CheckSum, WithGs1Check(text, text.Length + 1), text)
                    sym.Encode(sym.Caption, BarcodeFormat.ITF)
                Case CodeType.ITF14
                    sym.Caption = WithGs1Check(text, 14)
                    sym.Encode(sym.Caption, BarcodeFormat.ITF)
                Case CodeType.MSI
                    sym.Caption = If(view.CheckSum, text & LuhnCheck(text), text)
                    sym.Encode(sym.Caption, BarcodeFormat.MSI)
                Case CodeType.Code11
                    RequireIn(text, "0123456789-", "Code 11")
                    Dim data As String = text
                    If view.CheckSum Then
                        data &= Code11Check(data, 10)
                        If text.Length >= 10 Then data &= Code11Check(data, 9)
                    End If
                    sym.Caption = data
                    Dim widths As New Text.StringBuilder()
                    For Each ch As Char In "*" & data & "*"
                        widths.Append(Code11(Code11Chars.IndexOf(ch)).Replace("n", "1").Replace("w", "2")).Append("1")
                    Next
                    sym.FromWidths(widths.ToString(0, widths.Length - 1))
                Case CodeType.Standard2of5, CodeType.Industrial2of5
                    sym.Caption = If(view.CheckSum, WithGs1Check(text, text.Length + 1), text)
                    RequireDigits(sym.Caption, "2 of 5")
                    Dim widths As New Text.StringBuilder()
                    For Each ch As Char In sym.Caption
                        Dim pattern As String = TwoOfFive(AscW(ch) - 48).Replace("n", "1").Replace("w", "3")
                        If view.CodeType = CodeType.Standard2of5 Then
                            ' Matrix form: bar, space, bar, space, bar, then a narrow gap.
                            widths.Append(pattern).Append("1")
                        Else
                            ' Industrial: five bars, each followed by a narrow space.
                            For Each w As Char In pattern
                                widths.Append(w).Append("1")
                            Next
                        End If
                    Next
                    If view.CodeType = CodeType.Standard2of5 Then
                        sym.FromWidths("411111" & widths.ToString() & "41111")
                    Else
                        sym.FromWidths("313111" & widths.ToString() & "31113")
                    End If
                Case CodeType.Postnet
                    RequireDigits(text, "Postnet")
                    Dim sum As Integer = 0
                    For Each ch As Char In text
                        sum += AscW(ch) - 48
                    Next
                    Dim bars As String = "1"
                    For Each ch As Char In text & CStr((10 - sum Mod 10) Mod 10)
                        bars &= PostnetBars(AscW(ch) - 48)
                    Next
                    bars &= "1"
                    sym.Modules = New Boolean(0, 2 * bars.Length - 2) {}
                    ReDim sym.Heights(2 * bars.Length - 2)
                    For i As Integer = 0 To bars.Length - 1
                        sym.Modules(0, 2 * i) = True
                        sym.Heights(2 * i) = If(bars(i) = "1"c, 1.0F, 0.4F)
                    Next
                Case CodeType.Pharmacode
                    Dim value As Integer
                    If Not Integer.TryParse(text, value) OrElse value < 3 OrElse value > 131070 Then Throw New ArgumentException("Pharmacode encodes a whole number from 3 to 131070.")
                    ' From the right: an even rest takes a wide bar, an odd one a narrow bar.
                    Dim widths As String = ""
                    Do While value > 0
                        widths = If(value Mod 2 = 0, "3", "1") & "2" & widths
                        value = If(value Mod 2 = 0, (value - 2) \ 2, (value - 1) \ 2)
                    Loop
                    sym.FromWidths(widths.Substring(0, widths.Length - 1))
                Case CodeType.PDF417
                    sym.Encode(text, BarcodeFormat.PDF_417, EncodeHintType.ERROR_CORRECTION, CInt(view.PDF417ErrorCorrectionLevel))
                    sym.Is2D = True
                Case CodeType.QRCode, CodeType.Aztec
                    sym.Encode(text, If(view.CodeType = CodeType.QRCode, BarcodeFormat.QR_CODE, BarcodeFormat.AZTEC))
                    sym.Is2D = True
                Case CodeType.DataMatrix, CodeType.GS1DataMatrix
                    Dim gs1 As Boolean = view.CodeType = CodeType.GS1DataMatrix
                    sym.Encode(If(gs1, Gs1Data(text, ChrW(29)), text), BarcodeFormat.DATA_MATRIX, EncodeHintType.DATA_MATRIX_SHAPE, Datamatrix.Encoder.SymbolShapeHint.FORCE_SQUARE, EncodeHintType.GS1_FORMAT, gs1)
                    sym.Is2D = True
                Case CodeType.GS1QRCode
                    sym.Encode(Gs1Data(text, ChrW(29)), BarcodeFormat.QR_CODE, EncodeHintType.GS1_FORMAT, True)
                    sym.Is2D = True
                Case CodeType.MicroQRCode
                    Using data As QRCoder.QRCodeData = QRCoder.QRCodeGenerator.GenerateMicroQrCode(text, QRCoder.QRCodeGenerator.ECCLevel.Default, -1)
                        sym.Modules = New Boolean(data.ModuleMatrix.Count - 1, data.ModuleMatrix(0).Length - 1) {}
                        For r As Integer = 0 To data.ModuleMatrix.Count - 1
                            For c As Integer = 0 To data.ModuleMatrix(r).Length - 1
                                sym.Modules(r, c) = data.ModuleMatrix(r)(c)
                            Next
                        Next
                    End Using
                    sym.Is2D = True
                Case Else
                    ' Of the listed code types, only Telepen and MicroPDF417 reach this throw.
                    ' OnPaint catches it and draws the message in the barcode area, so these two
                    ' types show text here instead of a symbol, although the library's control
                    ' draws them.
                    Throw New NotSupportedException("This stand-in of the barcode control does not draw " & view.CodeType.ToString() & " barcodes.")
            End Select
            If view.SupplementType <> SupplementType.None AndAlso sym.Guards IsNot Nothing Then
                sym.Supplement = AddOn(view.SupplementText, If(view.SupplementType = SupplementType.Digits2, 2, 5))
            End If
            Return sym
        End Function

        ' The 2- or 5-digit EAN/UPC add-on: start 1011, then the digits in L or G codes split by 01.
        Private Shared Function AddOn(digits As String, count As Integer) As Symbol
            If digits.Length <> count Then Throw New ArgumentException("The supplement needs exactly " & count & " digits.")
            RequireDigits(digits, "The supplement")
            Dim parity As String
            If count = 2 Then
                parity = Ean2Parity(CInt(digits) Mod 4)
            Else
                Dim d(4) As Integer
                For i As Integer = 0 To 4
                    d(i) = AscW(digits(i)) - 48
                Next
                parity = Ean5Parity((3 * (d(0) + d(2) + d(4)) + 9 * (d(1) + d(3))) Mod 10)
            End If
            Dim bits As String = "1011"
            For i As Integer = 0 To count - 1
                Dim code As String = EanL(AscW(digits(i)) - 48)
                If parity(i) = "G"c Then
                    Dim mirrored As Char() = code.Replace("0", "x").Replace("1", "0").Replace("x", "1").ToCharArray()
                    Array.Reverse(mirrored)
                    code = New String(mirrored)
                End If
                bits &= If(i = 0, "", "01") & code
            Next
            Dim sym As New Symbol With {.Caption = digits, .Modules = New Boolean(0, bits.Length - 1) {}}
            For i As Integer = 0 To bits.Length - 1
                sym.Modules(0, i) = bits(i) = "1"c
            Next
            Return sym
        End Function

        ' hintsAndValues: pairs of an EncodeHintType and its value.
        Private Sub Encode(text As String, format As BarcodeFormat, ParamArray hintsAndValues() As Object)
            Dim hints As New Dictionary(Of EncodeHintType, Object) From {{EncodeHintType.MARGIN, 0}}
            For i As Integer = 0 To hintsAndValues.Length - 1 Step 2
                hints(CType(hintsAndValues(i), EncodeHintType)) = hintsAndValues(i + 1)
            Next
            Dim matrix As Common.BitMatrix = New MultiFormatWriter().encode(text, format, 0, 0, hints)
            Modules = New Boolean(matrix.Height - 1, matrix.Width - 1) {}
            For r As Integer = 0 To matrix.Height - 1
                For c As Integer = 0 To matrix.Width - 1
                    Modules(r, c) = matrix(c, r)
                Next
            Next
        End Sub

        ' Element widths in modules, bar first, bars and spaces taking turns.
        Private Sub FromWidths(widths As String)
            Dim bits As New List(Of Boolean)
            For i As Integer = 0 To widths.Length - 1
                For k As Integer = 1 To AscW(widths(i)) - 48
                    bits.Add(i Mod 2 = 0)
                Next
            Next
            Modules = New Boolean(0, bits.Count - 1) {}
            For c As Integer = 0 To bits.Count - 1
                Modules(0, c) = bits(c)
            Next
        End Sub

        Private Sub MarkGuards(ParamArray ranges() As Integer)
            ReDim Guards(Modules.GetLength(1) - 1)
            For i As Integer = 0 To ranges.Length - 1 Step 2
                For c As Integer = ranges(i) To ranges(i + 1)
                    Guards(c) = True
                Next
            Next
        End Sub

        Private Shared Sub RequireDigits(text As String, name As String)
            If text.Length = 0 Then Throw New ArgumentException(name & " needs digits.")
            RequireIn(text, "0123456789", name)
        End Sub

        Private Shared Sub RequireIn(text As String, allowed As String, name As String)
            For Each ch As Char In text
                If allowed.IndexOf(ch) < 0 Then Throw New ArgumentException(name & " encodes only " & allowed & ": '" & ch & "' is not one of them.")
            Next
        End Sub

        ' "(01)...(17)..." as GS1 element strings: the AIs without brackets, and the separator (FNC1 or GS)
        ' before each AI after the first, so that a variable-length field ends where the next AI begins.
        Private Shared Function Gs1Data(text As String, separator As Char) As String
            If Not text.StartsWith("(") Then Return text
            Return text.Substring(1).Replace(")", "").Replace("("c, separator)
        End Function

        ' Appends the GS1 mod 10 check digit (weights 3 and 1 from the right) when the digits are
        ' one short of the full length; otherwise the encoder judges the text as it is.
        Private Shared Function WithGs1Check(text As String, fullLength As Integer) As String
            If text.Length <> fullLength - 1 Then Return text
            RequireDigits(text, "The code")
            Dim sum As Integer = 0
            For i As Integer = 0 To text.Length - 1
                sum += (AscW(text(text.Length - 1 - i)) - 48) * If(i Mod 2 = 0, 3, 1)
            Next
            Return text & CStr((10 - sum Mod 10) Mod 10)
        End Function

        Private Shared Function LuhnCheck(text As String) As String
            RequireDigits(text, "MSI")
            Dim sum As Integer = 0
            For i As Integer = 0 To text.Length - 1
                Dim d As Integer = (AscW(text(text.Length - 1 - i)) - 48) * If(i Mod 2 = 0, 2, 1)
                sum += d \ 10 + d Mod 10
            Next
            Return CStr((10 - sum Mod 10) Mod 10)
        End Function

        ' Code 11's C (maxWeight 10) and K (maxWeight 9) check characters: weights 1, 2, ... from the right, mod 11.
        Private Shared Function Code11Check(data As String, maxWeight As Integer) As String
            Dim sum As Integer = 0
            For i As Integer = 0 To data.Length - 1
                sum += Code11Chars.IndexOf(data(data.Length - 1 - i)) * (i Mod maxWeight + 1)
            Next
            Return Code11Chars(sum Mod 11)
        End Function

        ' Code 39 full ASCII: each character outside the 43 of Code 39 becomes a shift ($ % / +) and a letter.
        Private Shared Function Code39FullAscii(text As String) As String
            Dim result As New Text.StringBuilder()
            For Each ch As Char In text
                Dim c As Integer = AscW(ch)
                If c > 127 Then Throw New ArgumentException("Code 39 Extended encodes only ASCII: '" & ch & "' is not.")
                If (c >= 48 AndAlso c <= 57) OrElse (c >= 65 AndAlso c <= 90) OrElse c = 32 OrElse c = 45 OrElse c = 46 Then
                    result.Append(ch)
                ElseIf c = 0 Then
                    result.Append("%U")
                ElseIf c <= 26 Then
                    result.Append("$"c).Append(ChrW(64 + c))
                ElseIf c <= 31 Then
                    result.Append("%"c).Append(ChrW(65 + c - 27))
                ElseIf c <= 47 OrElse c = 58 Then
                    result.Append("/"c).Append(ChrW(If(c = 58, 90, 65 + c - 33)))
                ElseIf c <= 63 Then
                    result.Append("%"c).Append(ChrW(70 + c - 59))
                ElseIf c = 64 Then
                    result.Append("%V")
                ElseIf c <= 95 Then
                    result.Append("%"c).Append(ChrW(75 + c - 91))
                ElseIf c = 96 Then
                    result.Append("%W")
                ElseIf c <= 122 Then
                    result.Append("+"c).Append(ChrW(c - 32))
                Else
                    result.Append("%"c).Append(ChrW(80 + c - 123))
                End If
            Next
            Return result.ToString()
        End Function
    End Class

End Namespace
