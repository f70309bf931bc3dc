Imports System.Configuration
Imports System.Data
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    Public Class OPAdvanceBLL

        ' Returns the hospitals of the signed-in code: MH_CODE and MHC_DESC, for the Hospital list.
        Public Function GetHospital(ByVal Hocode As String) As DataTable
            Dim da As New NpgsqlDataAdapter("SELECT MH_CODE, MHC_DESC FROM HOSPITAL WHERE HO_CODE = @HoCode ORDER BY MHC_DESC", ConfigurationManager.ConnectionStrings("Casualty").ConnectionString)
            da.SelectCommand.Parameters.AddWithValue("HoCode", Hocode)
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Function
    End Class
End Namespace
