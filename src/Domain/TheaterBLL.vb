Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Public Class TheaterBLL
        ''' <summary>
        ''' {0} is replaced by an SQL expression for the booking number. The query picks the status
        ''' row with the newest status_time, and on a tie the higher tbs_slno, so it yields at most
        ''' one row per booking.
        ''' </summary>
        Private Const LatestStatus As String = "SELECT bs.tbs_slno, s.tdc_desc FROM theatre_booking_status bs JOIN theatre_status s ON s.td_code = bs.td_code " &
            "WHERE bs.tb_slno = {0} ORDER BY bs.status_time DESC, bs.tbs_slno DESC LIMIT 1"

        ''' <summary>
        ''' The filter text is placed after WHERE as it stands. A blank filter lists every theatre,
        ''' and the filter must not be Nothing because Trim is called on it.
        ''' </summary>
        Public Function GetTheatreDetails(ByVal filter As String) As DataTable
            Dim sql As String = "SELECT th_code, thc_desc FROM theatre"
            If filter.Trim.Length > 0 Then sql &= " WHERE " & filter
            Return FillTable(sql & " ORDER BY th_code")
        End Function

        Public Function GetPatientList(ByVal filter As String, ByVal HoCode As String, ByVal IsShowAll As Boolean) As DataTable
            Dim sql As String = "SELECT * FROM (" &
                "SELECT CASE WHEN b.ip_no IS NULL THEN 'O' ELSE 'I' END AS typ, b.pt_no, b.tb_slno, p.ptc_ptname, d.shortname, b.ip_no, b.th_code, " &
                "(SELECT tdc_desc FROM (" & String.Format(LatestStatus, "b.tb_slno") & ") latest) AS tdc_desc, b.docode " &
                "FROM theatre_booking b JOIN patient p ON p.pt_no = b.pt_no LEFT JOIN doctor d ON d.docode = b.docode WHERE b.ho_code = @p0 " &
                "UNION ALL SELECT 'I', a.pt_no, NULL, p.ptc_ptname, d.shortname, a.ip_no, NULL, NULL, a.docode " &
                "FROM ip_admission a JOIN patient p ON p.pt_no = a.pt_no LEFT JOIN doctor d ON d.docode = a.docode " &
                "WHERE @p1 AND a.ho_code = @p0 AND a.discharge_time IS NULL AND NOT EXISTS (SELECT 1 FROM theatre_booking nb WHERE nb.ip_no = a.ip_no)" &
                ") booking_list WHERE (@p1 OR tdc_desc IS DISTINCT FROM 'OUT')"
            ' Parentheses keep an OR inside the caller's filter from escaping the show-all
            ' condition before it.
            If filter.Trim.Length > 0 Then sql &= " AND (" & filter & ")"
            ' NULLS LAST places the unbooked in-patients after all bookings, and each group is
            ' then ordered by patient number.
            Return FillTable(sql & " ORDER BY tb_slno NULLS LAST, pt_no", HoCode, IsShowAll)
        End Function

        Public Function GetTheatreStatus(ByVal whereClause As String) As DataTable
            ' The clause is appended verbatim, so it must carry its own WHERE keyword or be empty.
            Return FillTable("SELECT td_code, tdc_desc FROM theatre_status " & whereClause)
        End Function

        ''' <summary>
        ''' All items share one transaction. On success it returns True; on refusal it returns a
        ''' message string. An early Return leaves the Using block without Commit, and disposing the
        ''' uncommitted transaction rolls back any changes already made for earlier items, so a
        ''' batch is saved entirely or not at all.
        ''' </summary>
        Public Function SavePatientArrival(ByVal ParamData As List(Of Dictionary(Of String, String)), ByVal Tman_Code As String, ByVal HoCode As String) As Object
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                For Each item As Dictionary(Of String, String) In ParamData
                    ' OrElse stops a blank TB_SLNO before CInt is reached. A count of 0 from the
                    ' UPDATE means no booking with that number belongs to HoCode, and that is
                    ' refused the same way.
                    If Len(Trim(item("TB_SLNO"))) = 0 OrElse NewCommand(connection, "UPDATE theatre_booking SET th_code = @p0 WHERE tb_slno = @p1 AND ho_code = @p2",
                                                                        item("TH_CODE"), CInt(item("TB_SLNO")), HoCode).ExecuteNonQuery() = 0 Then
                        Return "Theatre not booked"
                    End If
                    ' Tman_Code is stored as the status code of the new row, and now() timestamps
                    ' it, which makes it the latest status.
                    NewCommand(connection, "INSERT INTO theatre_booking_status (tb_slno, ho_code, td_code, status_time) VALUES (@p0, @p1, @p2, now())",
                               CInt(item("TB_SLNO")), HoCode, Tman_Code).ExecuteNonQuery()
                Next
                transaction.Commit()
            End Using
            Return True
        End Function

        ''' <summary>
        ''' For each item, the booking's latest status is looked up, and it is undone only when that
        ''' status is 'IN' and the booking belongs to HoCode. The IN row is deleted and the reason
        ''' is written to the revert log. A refusal returns the message and rolls back the whole
        ''' batch, as in SavePatientArrival.
        ''' </summary>
        Public Function RevertPatientArrival(ByVal ParamData As List(Of Dictionary(Of String, String)), ByVal UserCode As String, ByVal HoCode As String) As Object
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                For Each item As Dictionary(Of String, String) In ParamData
                    ' The "@p0" substitution makes the template and the join use the same booking
                    ' parameter. ExecuteScalar returns Nothing when no row qualifies.
                    Dim inStatus As Object = NewCommand(connection, "SELECT latest.tbs_slno FROM (" & String.Format(LatestStatus, "@p0") & ") latest " &
                        "JOIN theatre_booking b ON b.tb_slno = @p0 AND b.ho_code = @p1 WHERE latest.tdc_desc = 'IN'", CInt(item("TB_SLNO")), HoCode).ExecuteScalar()
                    If inStatus Is Nothing Then Return "Patient is not IN; nothing reverted"
                    ' Only that newest row is deleted, so the booking falls back to its previous
                    ' status, or to none.
                    NewCommand(connection, "DELETE FROM theatre_booking_status WHERE tbs_slno = @p0", inStatus).ExecuteNonQuery()
                    NewCommand(connection, "INSERT INTO theatre_revert_log (tb_slno, reason, user_code, revert_time) VALUES (@p0, @p1, @p2, now())",
                               CInt(item("TB_SLNO")), item("REASON"), UserCode).ExecuteNonQuery()
                Next
                transaction.Commit()
            End Using
            Return True
        End Function

        Public Function GetDoctorList(ByVal prefixText As String) As DataTable
            ' The match is a case-insensitive prefix match, so "zar" finds a name starting with
            ' "ZAR". A Nothing prefix becomes NULL, NULL || '%' is NULL, and no rows are returned.
            Return FillTable("SELECT docode, doc_name FROM doctor WHERE upper(doc_name) LIKE upper(@p0) || '%' ORDER BY doc_name", prefixText)
        End Function
    End Class
End Namespace
