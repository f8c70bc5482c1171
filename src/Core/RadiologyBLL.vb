Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' Reads an outlet's pending radiology requests. Both public methods go through FillPending,
    ''' which puts a fixed extra condition into PendingQuery and passes the outlet and dates as
    ''' bound parameters, so those values never become part of the SQL text.
    ''' </summary>
    Public Class RadiologyBLL
        ''' <summary>
        ''' An outlet's pending radiology requests, oldest first, with the columns the pending list
        ''' binds. {0} takes a further condition.
        ''' </summary>
        Private Const PendingQuery As String =
            "SELECT row_number() OVER (ORDER BY r.request_date, r.key_slno) AS ""SlNo"", r.request_date AS ""DT"", " &
            "p.pt_no AS ""PT_NO"", r.ip_no AS ""IP_NO"", p.ptc_ptname AS ""PTC_PTNAME"", " &
            "p.ptc_patientimagename AS ""PTC_PATIENTIMAGENAME"", s.sac_alias AS ""SAC_ALIAS"", p.sa_code AS ""SA_CODE"", " &
            "p.ptd_dob AS ""PTD_DOB"", date_part('year', age(p.ptd_dob))::int AS ""PTN_YEARAGE"", p.gender AS ""GENDER"", " &
            "p.ptc_mobile AS ""PTC_MOBILE"", p.ptc_email AS ""PTC_EMAIL"", p.ptc_loadd1 AS ""PTC_LOADD1"", " &
            "p.ptc_loadd2 AS ""PTC_LOADD2"", r.do_code AS ""DO_CODE"", d.doc_name AS ""DOC_NAME"", " &
            "r.request_from AS ""REQUESTFROM"", r.pd_code AS ""PD_CODE"", c.pdc_desc AS ""PDC_DESC"", " &
            "r.priority AS ""PROCEDURE_PRIORITY"", r.remarks AS ""REMARKS"", r.key_slno AS ""KEY_SLNO"", " &
            "r.insurance AS ""INSCHK"" " &
            "FROM radiology_request r JOIN patient p ON p.pt_no = r.pt_no " &
            "JOIN salutation s ON s.sa_code = p.sa_code JOIN doctor d ON d.do_code = r.do_code " &
            "JOIN procedure c ON c.pd_code = r.pd_code " &
            "WHERE r.outlet_code = @outlet AND r.pending{0} ORDER BY r.request_date, r.key_slno"

        ''' <summary>
        ''' An empty condition removes {0}, so every pending request of the outlet comes back and
        ''' SlNo runs from 1 over the whole list.
        ''' </summary>
        Public Function GetPendingProcedures(ByVal outletCode As String) As DataTable
            Return FillPending("", New NpgsqlParameter("outlet", outletCode))
        End Function

        ''' <summary>
        ''' The pending requests dated from fromDate to toDate, both days whole.
        ''' </summary>
        Public Function GetPendingProceduresSrch(ByVal fromDate As Date, ByVal toDate As Date, ByVal outletCode As String) As DataTable
            ' Both bounds are cut to midnight and the upper one is exclusive on the following day.
            ' From 8 Dec 15:00 to 10 Dec becomes >= 8 Dec 00:00 and < 11 Dec 00:00, so both end
            ' days count whole. row_number runs after the WHERE, so SlNo restarts at 1 within the
            ' range.
            Return FillPending(" AND r.request_date >= @from AND r.request_date < @to",
                               New NpgsqlParameter("outlet", outletCode),
                               New NpgsqlParameter("from", fromDate.Date),
                               New NpgsqlParameter("to", toDate.Date.AddDays(1)))
        End Function

        ''' <summary>
        ''' The condition is spliced into the SQL text as it is, and only fixed strings from this
        ''' class are passed. Any parameter it names must be among those given. Each call opens its
        ''' own connection, which the adapter opens and closes around Fill.
        ''' </summary>
        Private Function FillPending(ByVal condition As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim _dt As New DataTable
            Using _con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("HospitalDb").ConnectionString)
                Using _cmd As New NpgsqlCommand(String.Format(PendingQuery, condition), _con)
                    _cmd.Parameters.AddRange(parameters)
                    Using _da As New NpgsqlDataAdapter(_cmd)
                        _da.Fill(_dt)
                    End Using
                End Using
            End Using
            ' With nothing pending, the table has the columns but no rows. It is never Nothing.
            Return _dt
        End Function
    End Class
End Namespace
