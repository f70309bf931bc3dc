Imports System.Configuration
Imports System.Data
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    Public Class CABedStatusBLL

        ' Returns everyone who occupies bed bno now, one row each: admissions not yet discharged.
        Public Function GetBeddetails(ByVal bno As String) As DataTable
            ' The inner join drops any admission that has no PATIENT row. The LEFT JOIN keeps
            ' admissions whose scheme code has no SCHEME row, and their SCC_DESC is null. Sorting
            ' by IP_NO after the admission date fixes the order of occupants admitted on the same
            ' date.
            Dim da As New NpgsqlDataAdapter("SELECT P.PTC_PTNAME, P.PT_NO, A.IP_NO, A.OCCUPTYPE, S.SCC_DESC, P.PTC_SEX, P.AGE, P.PTC_LOADD1, P.PTC_LOADD2, P.PTC_LOADD3, A.IPD_DATE" &
                " FROM ADMISSION A JOIN PATIENT P ON P.PT_NO = A.PT_NO LEFT JOIN SCHEME S ON S.SC_CODE = A.SC_CODE" &
                " WHERE A.BED_NO = @BedNo AND A.IPD_DISDATE IS NULL ORDER BY A.IPD_DATE, A.IP_NO", ConfigurationManager.ConnectionStrings("Casualty").ConnectionString)
            da.SelectCommand.Parameters.AddWithValue("BedNo", bno)
            Dim dt As New DataTable
            ' Fill opens the connection when it is closed and closes it again afterwards, so the
            ' method leaves no connection open.
            da.Fill(dt)
            Return dt
        End Function
    End Class
End Namespace
