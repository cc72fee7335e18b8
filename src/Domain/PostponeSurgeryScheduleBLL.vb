Namespace Cylaza.Mediware.CAS.Domain
    Public Class PostponeSurgeryScheduleBLL

        Public Function LoadPatDetails(ptNo As String) As DataTable
            ' Matches pt_no exactly, so callers pass the number already padded to ten characters;
            ' no match gives an empty table.
            Return GetTable("SELECT pt_no, ptc_ptname FROM patient WHERE pt_no = @ptno", New NpgsqlParameter("ptno", ptNo))
        End Function

        ' The surgery bookings of an outlet, ordered by start; the day, patient, name and surgeon filters apply when given.
        Public Function GetAppointmentDetails(outletCode As String, hoCode As String, scheduledDate As Date, ptNo As String,
                                              ptName As String, formCode As String, userCode As String) As DataTable
            ' Dates come back as 12-hour text, thn_hours is the booking's length, and icn_slno is
            ' the highest notes serial for the booking under the form code, or 0.
            Dim sql As New StringBuilder(
                "SELECT b.pt_no, p.ptc_ptname AS ptc_ptfullname, t.thc_desc, " &
                "to_char(b.tbd_date, 'DD/MM/YYYY HH12:MI AM') AS tbd_date, to_char(b.tbd_enddate, 'DD/MM/YYYY HH12:MI AM') AS tbd_enddate, " &
                "to_char(b.tbd_enddate - b.tbd_date, 'HH24:MI') AS thn_hours, s.src_desc, b.tbc_status, b.tb_slno, " &
                "coalesce(b.psc_remarks, '') AS psc_remarks, coalesce(to_char(b.psd_reqdate, 'DD/MM/YYYY HH12:MI AM'), '') AS psd_reqdate, " &
                "b.ip_no, coalesce((SELECT max(n.icn_slno) FROM notes_form n WHERE n.tb_slno = b.tb_slno AND n.form_code = @formcode), 0) AS icn_slno, " &
                "b.pat_type FROM theatre_booking b JOIN patient p ON p.pt_no = b.pt_no " &
                "JOIN theatre t ON t.thc_code = b.thc_code JOIN surgery s ON s.src_code = b.src_code " &
                "WHERE b.outlet_code = @outlet AND b.ho_code = @ho")
            ' The form code is bound even when Nothing, as empty text, because the subquery always
            ' uses it.
            Dim parameters As New List(Of NpgsqlParameter) From {
                New NpgsqlParameter("formcode", If(formCode, "")), New NpgsqlParameter("outlet", outletCode), New NpgsqlParameter("ho", hoCode)}
            ' A Date of Nothing means any day; otherwise the half-open range takes the whole day
            ' from midnight, excluding the next midnight.
            If scheduledDate <> Nothing Then
                sql.Append(" AND b.tbd_date >= @day AND b.tbd_date < @day + interval '1 day'")
                parameters.Add(New NpgsqlParameter("day", scheduledDate.Date))
            End If
            ' In VB a Nothing string equals "", so Nothing skips this filter too.
            If ptNo <> "" Then
                sql.Append(" AND b.pt_no = @ptno")
                parameters.Add(New NpgsqlParameter("ptno", ptNo))
            End If
            If ptName <> "" Then
                ' Case-insensitive substring match, so mixed-case input still matches; % or _ in
                ' the input also act as wildcards.
                sql.Append(" AND p.ptc_ptname ILIKE '%' || @ptname || '%'")
                parameters.Add(New NpgsqlParameter("ptname", ptName))
            End If
            If userCode <> "" Then
                sql.Append(" AND b.surgeon_code = @user")
                parameters.Add(New NpgsqlParameter("user", userCode))
            End If
            ' Orders by the timestamp column, not the formatted text, so the order is by time
            ' across days.
            sql.Append(" ORDER BY b.tbd_date")
            Return GetTable(sql.ToString(), parameters.ToArray())
        End Function

        ' Records a postpone or prepone request on a booking; True when a booking was updated.
        Public Function PostponePreponeSurgSchedule(slno As String, remarks As String, requestDate As Date) As Boolean
            ' Sets status POR; an unknown serial updates nothing and gives False, and a
            ' non-numeric slno makes CInt throw before the query.
            Return Execute("UPDATE theatre_booking SET psc_remarks = @remarks, psd_reqdate = @reqdate, tbc_status = 'POR' WHERE tb_slno = @slno",
                           New NpgsqlParameter("remarks", remarks), New NpgsqlParameter("reqdate", requestDate),
                           New NpgsqlParameter("slno", CInt(slno))) > 0
        End Function

    End Class
End Namespace
