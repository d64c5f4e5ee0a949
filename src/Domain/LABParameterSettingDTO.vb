Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>A lab's parameter settings: Y/N flags for what its result pages need.</summary>
    Public Class LABParameterSettingDTO
        Public Property WorkListRequired As Char
        Public Property SCRequired As Char
    End Class
End Namespace
