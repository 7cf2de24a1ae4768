Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The hospital settings row.
    ''' </summary>
    Public Class HospitalDto
        ''' <summary>Number of decimals that amounts are shown with.</summary>
        Public Property HospitalDecimal As Integer
    End Class

End Namespace
