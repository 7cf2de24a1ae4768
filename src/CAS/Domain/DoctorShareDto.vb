Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' A doctor's share amount for one bill line, found by the bill's serial number and kind, the
    ''' line's Bmc_Cnt and its procedure code.
    ''' </summary>
    Public Class DoctorShareDto
        Public Property Billslno As String
        Public Property Type As String
        Public Property Bmccnt As String
        Public Property Pdcode As String
        Public Property Shareamt As Double
    End Class

End Namespace
