' Stand-in for the barcode control library that src/frmDemo.vb imports (the real one can't be had):
' the enums that src/ uses. CodeType follows the order of frmDemo's type list, which casts the list
' index to CodeType; the others follow the numbers that frmDemo's menu items show.
Namespace BaiqiSoft.BarcodeControl

    Public Enum CodeType
        EAN13
        EAN8
        Code39
        Code39Extended
        Code93
        Code93Extended
        Codabar
        Code128Auto
        Code128A
        Code128B
        Code128C
        Code11
        UPCA
        UPCE
        Standard2of5
        Interleaved2of5
        UCCEAN128
        GS1_128
        PDF417
        QRCode
        Aztec
        DataMatrix
        ITF14
        ISBN
        Industrial2of5
        MSI
        Telepen
        Postnet
        Pharmacode
        GS1DataMatrix
        GS1QRCode
        MicroQRCode
        MicroPDF417
        UCCEAN14
        SSCC18
    End Enum

    Public Enum Rotate
        None
        Degree90
        Degree180
        Degree270
    End Enum

    Public Enum BarcodeTextAlign
        TopLeft
        TopCenter
        TopRight
        TopJustify
        BottomLeft
        BottomCenter
        BottomRight
        BottomJustify
    End Enum

    Public Enum SupplementType
        None
        Digits2
        Digits5
    End Enum

    Public Enum PDF417ErrorCorrectionLevel
        L0
        L1
        L2
        L3
        L4
        L5
        L6
        L7
        L8
    End Enum

End Namespace
