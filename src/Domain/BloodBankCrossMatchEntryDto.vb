Namespace Cylaza.Sysatro.CAS.Domain

    ' The page only creates one; none of its members is used in these files.
    Public Class BloodBankCrossMatchEntryDto
    End Class

End Namespace
