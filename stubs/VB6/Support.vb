' Stand-in for the two members of the Visual Basic 6 compatibility library (not to be had here)
' that the sample calls. The root namespace is Microsoft.VisualBasic.Compatibility, as the
' library's.
Namespace VB6
    Public Module Support
        ''' <summary>A new Font like the given one, bold or not.</summary>
        Public Function FontChangeBold(ByVal CurrentFont As Font, ByVal Bold As Boolean) As Font
            If Bold Then Return New Font(CurrentFont, CurrentFont.Style Or FontStyle.Bold)
            Return New Font(CurrentFont, CurrentFont.Style And Not FontStyle.Bold)
        End Function

        ''' <summary>A new Font like the given one, of the given size in points.</summary>
        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style)
        End Function
    End Module
End Namespace
