Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>An addendum to the result of one test of one bill. Aec_No is 0 until it is first stored.</summary>
    Public Class AddendumDTO
        Public Property Aec_No As Integer
        Public Property Aec_Entuscode As String
        Public Property Aec_Mhcode As String
        Public Property Bmc_Slno As String
        Public Property Bmc_Cnt As String
        Public Property Pd_Code As String
        Public Property Tsc_Pdcodesub As String
        Public Property Aec_Data As String
        Public Property Aec_Ltcode As String
    End Class
End Namespace
