' Stand-in for Acrobat's application object (AcroExch.App): Dialog1 creates it only to learn that
' Acrobat is there.
Namespace Acrobat

    <ProgId("AcroExch.App")>
    Public Class AcroApp
    End Class
End Namespace
