Namespace My.Resources

    ''' <summary>
    ''' The program's pictures. The pause button's art is not in the repository, so both are blank.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property Pause As New DevExpress.Utils.Svg.SvgImage
        Friend ReadOnly Property _Next As New DevExpress.Utils.Svg.SvgImage
    End Module
End Namespace
