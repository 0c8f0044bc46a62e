Namespace Cylaza.Sysatro.CAS.Core

    ' The blood bank's data calls, on PostgreSQL through the connection string BloodBank in web.config.
    Public Class BloodBankBLL

        Private Function OpenConnection() As Npgsql.NpgsqlConnection
            Dim con As New Npgsql.NpgsqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("BloodBank").ConnectionString)
            con.Open()
            Return con
        End Function

        ' The details of one bag of one hospital; no row when there is none.
        Public Function GetSelectedBagDetails(ByVal strBagNo As String, ByVal strHoCode As String) As DataTable
            Using con As Npgsql.NpgsqlConnection = OpenConnection(), cmd As New Npgsql.NpgsqlCommand("SELECT blood_group_name AS ""BloodGroupName"", component AS ""Component"", blood_volume AS ""BloodVolume"", bagged_time AS ""BaggedTime"", expiry_time AS ""ExpiryTime"" FROM blood_bag WHERE bag_no = @bag_no AND ho_code = @ho_code", con)
                cmd.Parameters.AddWithValue("bag_no", strBagNo)
                cmd.Parameters.AddWithValue("ho_code", strHoCode)
                Dim dtDetails As New DataTable
                dtDetails.Load(cmd.ExecuteReader())
                Return dtDetails
            End Using
        End Function

        ' Marks a bag of one hospital D (physically damaged), U (unuseful) or E (expired) with the reason;
        ' False when no bag matched.
        Public Function UpdateDamageUnusefulExpiredStatus(ByVal strBagNo As String, ByVal strBagMark As String, ByVal strRemarks As String, ByVal strHoCode As String, ByVal strMarkedBy As String) As Boolean
            Using con As Npgsql.NpgsqlConnection = OpenConnection(), cmd As New Npgsql.NpgsqlCommand("UPDATE blood_bag SET bag_mark = @bag_mark, mark_remarks = @mark_remarks, marked_by = @marked_by WHERE bag_no = @bag_no AND ho_code = @ho_code", con)
                cmd.Parameters.AddWithValue("bag_mark", strBagMark)
                cmd.Parameters.AddWithValue("mark_remarks", strRemarks)
                cmd.Parameters.AddWithValue("marked_by", strMarkedBy)
                cmd.Parameters.AddWithValue("bag_no", strBagNo)
                cmd.Parameters.AddWithValue("ho_code", strHoCode)
                Return cmd.ExecuteNonQuery() > 0
            End Using
        End Function

    End Class

End Namespace
