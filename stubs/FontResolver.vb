' Stand-in for the Windows font lookup (GDI's GetDC and font data) through which PDFsharp finds a
' font's file; Mono has none, so the first DrawString fails. Here fontconfig finds the system's
' font file for a family and style (Arial gives Liberation Sans, which has its metrics).
Imports PdfSharp.Fonts

Public Class SystemFontResolver
    Implements IFontResolver

    Private Declare Function FcNameParse Lib "libfontconfig.so.1" (ByVal name As String) As IntPtr
    Private Declare Function FcConfigSubstitute Lib "libfontconfig.so.1" (ByVal config As IntPtr, ByVal pattern As IntPtr, ByVal kind As Integer) As Integer
    Private Declare Sub FcDefaultSubstitute Lib "libfontconfig.so.1" (ByVal pattern As IntPtr)
    Private Declare Function FcFontMatch Lib "libfontconfig.so.1" (ByVal config As IntPtr, ByVal pattern As IntPtr, ByRef result As Integer) As IntPtr
    Private Declare Function FcPatternGetString Lib "libfontconfig.so.1" (ByVal pattern As IntPtr, ByVal obj As String, ByVal n As Integer, ByRef s As IntPtr) As Integer

    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim pattern As IntPtr = FcNameParse(familyName & IIf(isBold, ":bold", "") & IIf(isItalic, ":italic", ""))
        FcConfigSubstitute(IntPtr.Zero, pattern, 0)
        FcDefaultSubstitute(pattern)
        Dim file As IntPtr
        FcPatternGetString(FcFontMatch(IntPtr.Zero, pattern, 0), "file", 0, file)
        Return New FontResolverInfo(Runtime.InteropServices.Marshal.PtrToStringAnsi(file))
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Return IO.File.ReadAllBytes(faceName)
    End Function
End Class
