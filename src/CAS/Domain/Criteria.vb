Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Search criteria handed to a Retrieve call. The hospital settings need none.
    ''' </summary>
    Public Class Criteria
    End Class

End Namespace
