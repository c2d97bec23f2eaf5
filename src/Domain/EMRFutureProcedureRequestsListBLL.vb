' Reads the future procedure requests whose future date lies in a day range from the "EMR"
' PostgreSQL database and returns them in a DataTable, ordered by future date and then patient
' number.
Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    Public Class EMRFutureProcedureRequestsListBLL

        ' The requests whose future date falls from dateFrom through the whole day of dateTo.
        Public Function GetFutureProceduresList(ByVal dateFrom As DateTime, ByVal dateTo As DateTime) As DataTable
            Dim dtList As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
                Using cmd As New NpgsqlCommand("SELECT PT_NO, PTC_PTNAME, PRODESC, FIC_PRIORITY, VSD_DATE, REQUESTED_DATE, FUTURE_DATE " &
                                               "FROM FUTURE_PROCEDURE_REQUESTS WHERE FUTURE_DATE >= @DateFrom AND FUTURE_DATE < @DateTo " &
                                               "ORDER BY FUTURE_DATE, PT_NO", con)
                    cmd.Parameters.AddWithValue("DateFrom", dateFrom.Date)
                    ' The upper bound is exclusive: it is the midnight that follows the last day.
                    ' For example, a dateTo of 03/03/2091 15:00 becomes 04/03/2091 00:00, so a row
                    ' at 03/03 23:30 is kept and a row at 04/03 00:00 is dropped.
                    cmd.Parameters.AddWithValue("DateTo", dateTo.Date.AddDays(1))
                    Using da As New NpgsqlDataAdapter(cmd)
                        da.Fill(dtList)
                    End Using
                End Using
            End Using
            Return dtList
        End Function
    End Class
End Namespace
