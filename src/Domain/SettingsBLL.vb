Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The hospital's settings. The patient list creates it and reads none of them.</summary>
    Public Class SettingsBLL
    End Class

End Namespace
