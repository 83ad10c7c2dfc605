' Stands in for the ComponentOne print library's designer-only document engine types, which the form
' designer fills in and nothing reads, and for two namespaces that are only imported.
Namespace C1.C1PrintDocument
    Public Class C1DocEngine
        Public DisplayName, Name, rnd, src, UIStrings As Object
    End Class
End Namespace

Namespace C1.C1PrintDocument.DocEngine.Render
    Public Class Root
    End Class
End Namespace

Namespace C1.C1PrintDocument.DocEngine.Src
    Public Class Drawel
        Public bc, bo, f, hh, i, ib, iba, mi, n, oi, pa, s, sp, ud, ww, xx, yy As Object
    End Class

    Public Class DrawelRoot
        Inherits Drawel
        Public dct, pf, ph, ps, rf As Object
    End Class

    Public Class DrawelText
        Inherits Drawel
        Public bl, cb, cf, gn, gt, t, th As Object
    End Class

    Public Class C1DColors
        Public Bottom, Left, Right, Top As System.Drawing.Color
    End Class

    Public Class Widths
    End Class

    Public Class Names
        Public Enum HorzTextAlignment
            Left
            Center
            Right
        End Enum
    End Class
End Namespace

Namespace C1.Util
    Public Class UIStrings
        Public Content As String()
    End Class
End Namespace

Namespace C1.C1PrintDocument.Grid
    Friend NotInheritable Class GridPart
    End Class
End Namespace

Namespace C1.Win.C1Preview
    Friend NotInheritable Class PreviewNamespace
    End Class
End Namespace
