Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' The hospital's settings as the pages use them.
    ''' </summary>
    Public Class HospitalSettingsDto
        ''' <summary>
        ''' Web path of the folder that holds the PatientPhoto folder.
        ''' </summary>
        Public Property WebImagePath As String
    End Class
End Namespace
