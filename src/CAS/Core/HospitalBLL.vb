Imports System.Configuration
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Reads the hospital settings through its own connection to the CAS database.
    ''' </summary>
    Public Class HospitalBLL

        ''' <summary>
        ''' Returns the hospital settings rows. The criteria select nothing: there is one hospital.
        ''' </summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim lstHospitals As New List(Of HospitalDto)
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                con.Open()
                Using cmd As New NpgsqlCommand("SELECT hospitaldecimal FROM hospital", con)
                    Using dr As NpgsqlDataReader = cmd.ExecuteReader()
                        While dr.Read()
                            ' Adds one DTO per table row, in the order the database returns them.
                            ' An empty table gives an empty list, and only the first column,
                            ' hospitaldecimal, is read.
                            lstHospitals.Add(New HospitalDto With {.HospitalDecimal = dr.GetInt32(0)})
                        End While
                    End Using
                End Using
            End Using
            Return lstHospitals
        End Function

    End Class

End Namespace
