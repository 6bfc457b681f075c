' Stand-in for the barcode control library that src/frmDemo.vb imports (the real one can't be had):
' the BarcodeView control with the members that src/ uses. It draws the symbol that Symbol builds
' from Text and the settings. It behaves as the trial version: the text keeps the font that
' FontName, FontSize, FontBold and FontItalic give, whatever Font is assigned to the control.
Namespace BaiqiSoft.BarcodeControl

    Public Class BarcodeView
        Inherits Control

        Private _codeType As CodeType = CodeType.EAN13
        Private _barcodeWidth As Single = 200
        Private _barcodeHeight As Single = 100
        Private _marginLeft As Single = 10
        Private _marginTop As Single = 10
        Private _rotate As Rotate = Rotate.None
        Private _checkSum As Boolean
        Private _showText As Boolean = True
        Private _showIndicator As Boolean
        Private _showStartStopChar As Boolean
        Private _textAlignment As BarcodeTextAlign = BarcodeTextAlign.BottomCenter
        Private _fontName As String = "Arial"
        Private _fontSize As Single = 10
        Private _fontBold As Boolean
        Private _fontItalic As Boolean
        Private _guardHeight As Single = 8
        Private _supplementType As SupplementType = SupplementType.None
        Private _supplementText As String = ""
        Private _supplementLeftGap As Single = 10
        Private _supplementTopGap As Single
        Private _pdf417ErrorCorrectionLevel As PDF417ErrorCorrectionLevel = PDF417ErrorCorrectionLevel.L2

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = Color.White
            ForeColor = Color.Black
            Text = "123456789012"
        End Sub

        Public Property CodeType As CodeType
            Get
                Return _codeType
            End Get
            Set(value As CodeType)
                _codeType = value
                Invalidate()
            End Set
        End Property

        Public Property BarcodeWidth As Single
            Get
                Return _barcodeWidth
            End Get
            Set(value As Single)
                _barcodeWidth = value
                Invalidate()
            End Set
        End Property

        Public Property BarcodeHeight As Single
            Get
                Return _barcodeHeight
            End Get
            Set(value As Single)
                _barcodeHeight = value
                Invalidate()
            End Set
        End Property

        Public Property MarginLeft As Single
            Get
                Return _marginLeft
            End Get
            Set(value As Single)
                _marginLeft = value
                Invalidate()
            End Set
        End Property

        Public Property MarginTop As Single
            Get
                Return _marginTop
            End Get
            Set(value As Single)
                _marginTop = value
                Invalidate()
            End Set
        End Property

        Public Property Rotate As Rotate
            Get
                Return _rotate
            End Get
            Set(value As Rotate)
                _rotate = value
                Invalidate()
            End Set
        End Property

        Public Property CheckSum As Boolean
            Get
                Return _checkSum
            End Get
            Set(value As Boolean)
                _checkSum = value
                Invalidate()
            End Set
        End Property

        Public Property ShowText As Boolean
            Get
                Return _showText
            End Get
            Set(value As Boolean)
                _showText = value
                Invalidate()
            End Set
        End Property

        Public Property ShowIndicator As Boolean
            Get
                Return _showIndicator
            End Get
            Set(value As Boolean)
                _showIndicator = value
                Invalidate()
            End Set
        End Property

        Public Property ShowStartStopChar As Boolean
            Get
                Return _showStartStopChar
            End Get
            Set(value As Boolean)
                _showStartStopChar = value
                Invalidate()
            End Set
        End Property

        Public Property TextAlignment As BarcodeTextAlign
            Get
                Return _textAlignment
            End Get
            Set(value As BarcodeTextAlign)
                _textAlignment = value
                Invalidate()
            End Set
        End Property

        Public Property FontName As String
            Get
                Return _fontName
            End Get
            Set(value As String)
                _fontName = value
                Invalidate()
            End Set
        End Property

        Public Property FontSize As Single
            Get
                Return _fontSize
            End Get
            Set(value As Single)
                _fontSize = value
                Invalidate()
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return _fontBold
            End Get
            Set(value As Boolean)
                _fontBold = value
                Invalidate()
            End Set
        End Property

        Public Property FontItalic As Boolean
            Get
                Return _fontItalic
            End Get
            Set(value As Boolean)
                _fontItalic = value
                Invalidate()
            End Set
        End Property

        Public Property GuardHeight As Single
            Get
                Return _guardHeight
            End Get
            Set(value As Single)
                _guardHeight = value
                Invalidate()
            End Set
        End Property

        Public Property SupplementType As SupplementType
            Get
                Return _supplementType
            End Get
            Set(value As SupplementType)
                _supplementType = value
                Invalidate()
            End Set
        End Property

        Public Property SupplementText As String
            Get
                Return _supplementText
            End Get
            Set(value As String)
                _supplementText = value
                Invalidate()
            End Set
        End Property

        Public Property SupplementLeftGap As Single
            Get
                Return _supplementLeftGap
            End Get
            Set(value As Single)
                _supplementLeftGap = value
                Invalidate()
            End Set
        End Property

        Public Property SupplementTopGap As Single
            Get
                Return _supplementTopGap
            End Get
            Set(value As Single)
                _supplementTopGap = value
                Invalidate()
            End Set
        End Property

        Public Property PDF417ErrorCorrectionLevel As PDF417ErrorCorrectionLevel
            Get
                Return _pdf417ErrorCorrectionLevel
            End Get
            Set(value As PDF417ErrorCorrectionLevel)
                _pdf417ErrorCorrectionLevel = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Opens the page in the user's browser; nothing is bought or unlocked by it. Mono's
        ''' Process.Start(url) finds xdg-open here but does not run it, so the stand-in runs it itself.</summary>
        Public Shared Sub OpenWebLink(url As String)
            Process.Start(New ProcessStartInfo("xdg-open", """" & url & """") With {.UseShellExecute = False})
        End Sub

        Public Sub AboutBox()
            ' Shows a fixed note naming this stub, where the library shows its own about box for
            ' the real product.
            MessageBox.Show("BarcodeControl library" & vbCrLf & "This is the stand-in from stubs/, not the real library.", "About BarcodeView", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim w As Single = _barcodeWidth, h As Single = _barcodeHeight
            g.TranslateTransform(_marginLeft, _marginTop)
            Select Case _rotate
                Case Rotate.Degree90
                    g.TranslateTransform(h, 0)
                Case Rotate.Degree180
                    g.TranslateTransform(w, h)
                Case Rotate.Degree270
                    g.TranslateTransform(0, w)
            End Select
            g.RotateTransform(90 * CInt(_rotate))
            Dim style As FontStyle = If(_fontBold, FontStyle.Bold, FontStyle.Regular) Or If(_fontItalic, FontStyle.Italic, FontStyle.Regular)
            Using textFont As New Font(_fontName, _fontSize, style), brush As New SolidBrush(ForeColor)
                Try
                    DrawSymbol(g, Symbol.Create(Me), textFont, brush, w, h)
                Catch ex As Exception
                    g.DrawString(ex.Message, textFont, brush, New RectangleF(0, 0, w, h))
                End Try
            End Using
        End Sub

        Private Sub DrawSymbol(g As Graphics, sym As Symbol, textFont As Font, brush As Brush, w As Single, h As Single)
            Dim rows As Integer = sym.Modules.GetLength(0), cols As Integer = sym.Modules.GetLength(1)
            If sym.Is2D Then
                Dim size As Single = Math.Min(w / cols, h / rows)
                For r As Integer = 0 To rows - 1
                    For c As Integer = 0 To cols - 1
                        If sym.Modules(r, c) Then FillCells(g, brush, c * size, r * size, size, size)
                    Next
                Next
                Return
            End If
            Dim textHeight As Single = If(_showText, textFont.GetHeight(g), 0)
            Dim textOnTop As Boolean = _textAlignment <= BarcodeTextAlign.TopJustify
            Dim barsTop As Single = If(textOnTop, textHeight, 0)
            Dim barsHeight As Single = h - textHeight
            Dim gap As Single = If(sym.Supplement Is Nothing, 0, _supplementLeftGap)
            Dim supplementCols As Integer = If(sym.Supplement Is Nothing, 0, sym.Supplement.Modules.GetLength(1))
            Dim moduleWidth As Single = (w - gap) / (cols + supplementCols)
            DrawBars(g, sym, brush, 0, barsTop, moduleWidth, barsHeight)
            If _showText Then DrawCaption(g, sym.Caption, textFont, brush, 0, If(textOnTop, 0, barsHeight), cols * moduleWidth)
            If sym.Supplement IsNot Nothing Then
                Dim left As Single = cols * moduleWidth + gap
                DrawBars(g, sym.Supplement, brush, left, barsTop + _supplementTopGap, moduleWidth, barsHeight - _supplementTopGap)
                If _showText Then DrawCaption(g, sym.Supplement.Caption, textFont, brush, left, If(textOnTop, 0, barsHeight), supplementCols * moduleWidth)
            End If
        End Sub

        ' Each run of dark modules is one bar; guard bars reach GuardHeight lower than the others.
        Private Sub DrawBars(g As Graphics, sym As Symbol, brush As Brush, left As Single, top As Single, moduleWidth As Single, height As Single)
            Dim cols As Integer = sym.Modules.GetLength(1)
            Dim c As Integer = 0
            Do While c < cols
                If Not sym.Modules(0, c) Then
                    c += 1
                    Continue Do
                End If
                Dim start As Integer = c
                Do While c < cols AndAlso sym.Modules(0, c)
                    c += 1
                Loop
                Dim barTop As Single = top, barHeight As Single = height
                If sym.Guards IsNot Nothing AndAlso Not sym.Guards(start) Then barHeight = height - _guardHeight
                If sym.Heights IsNot Nothing Then
                    ' Postnet's short bars stand on the same line as the tall ones.
                    barHeight = height * sym.Heights(start)
                    barTop = top + height - barHeight
                End If
                FillCells(g, brush, left + start * moduleWidth, barTop, (c - start) * moduleWidth, barHeight)
            Loop
        End Sub

        ' Whole pixels, so that bars and modules keep sharp edges.
        Private Shared Sub FillCells(g As Graphics, brush As Brush, x As Single, y As Single, width As Single, height As Single)
            Dim x0 As Integer = CInt(Math.Round(x)), y0 As Integer = CInt(Math.Round(y))
            g.FillRectangle(brush, x0, y0, CInt(Math.Round(x + width)) - x0, CInt(Math.Round(y + height)) - y0)
        End Sub

        Private Sub DrawCaption(g As Graphics, caption As String, textFont As Font, brush As Brush, left As Single, top As Single, width As Single)
            If caption.Length = 0 Then Return
            Select Case _textAlignment
                Case BarcodeTextAlign.TopJustify, BarcodeTextAlign.BottomJustify
                    ' Spread: each character centred in an equal share of the width.
                    Dim share As Single = width / caption.Length
                    For i As Integer = 0 To caption.Length - 1
                        Dim size As SizeF = g.MeasureString(caption(i), textFont)
                        g.DrawString(caption(i), textFont, brush, left + i * share + (share - size.Width) / 2, top)
                    Next
                Case Else
                    Dim size As SizeF = g.MeasureString(caption, textFont)
                    Dim column As Integer = CInt(_textAlignment) Mod 4
                    g.DrawString(caption, textFont, brush, left + column * (width - size.Width) / 2, top)
            End Select
        End Sub
    End Class

End Namespace
