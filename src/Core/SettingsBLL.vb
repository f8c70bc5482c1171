Imports System.Configuration
Imports Cylaza.Sysatro.CAS.Domain
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core
    Public Class SettingsBLL
        ''' <summary>
        ''' Reads the hospital settings row.
        ''' </summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Using _con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("HospitalDb").ConnectionString)
                ' Unlike an adapter's Fill, ExecuteScalar needs a connection that is already open.
                _con.Open()
                Using _cmd As New NpgsqlCommand("SELECT web_image_path FROM hospital_settings", _con)
                    ' ExecuteScalar takes the first column of the first row returned, so only one
                    ' settings row is read. A NULL path arrives as DBNull, which CStr cannot
                    ' convert.
                    Return New HospitalSettingsDto With {.WebImagePath = CStr(_cmd.ExecuteScalar())}
                End Using
            End Using
        End Function
    End Class
End Namespace
