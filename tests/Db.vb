Imports System.Configuration
Imports Npgsql

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

'The tests' own rows in the hospital database: each test starts from empty bill tables.
Module Db

    'Runs the statements with the values as parameters @p0, @p1 ...
    Sub Execute(ByVal strSql As String, ParamArray objValues() As Object)
        Using objConnection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            objConnection.Open()
            Using objCommand As New NpgsqlCommand(strSql, objConnection)
                For intValue As Integer = 0 To objValues.Length - 1
                    objCommand.Parameters.AddWithValue("p" & intValue, objValues(intValue))
                Next
                objCommand.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    'One bill of each module on the day, numbered from intFirst: L and LR for JOHN SMITH (OP), R (IP), O, OR and S for MARY JONES.
    Sub AddBills(ByVal dtDate As Date, Optional ByVal intFirst As Integer = 1)
        Execute("Insert Into Patient Values ('0000000001', 'Mr.', 'JOHN SMITH'), ('0000000002', 'Mrs', 'MARY JONES') On Conflict Do Nothing;" &
                "Insert Into Ipadmiss Values ('IP1', '0000000002', 'Dr. Menon') On Conflict Do Nothing;" &
                "Insert Into Billmast (Bm_No, Bmd_Date, Bm_Module, Bm_Iptype, Pt_No, Sac_Alias, Ptc_Name, Bm_Paytype, Bm_Amount, Docname, Username) Values " &
                "(Lpad(@p1::Text, 6, '0'), @p0, 'L', 'O', '0000000001', 'Mr.', 'JOHN SMITH', 'Cash', 150.5, 'Dr. Rao', 'anna')," &
                "(Lpad((@p1 + 1)::Text, 6, '0'), @p0, 'R', 'I', '0000000002', 'Mrs', 'MARY JONES', 'Credit', 900, 'Dr. Iyer', 'anna');" &
                "Insert Into Refundbillmast (Rf_No, Rfd_Date, Bm_Slno, Rf_Amount, Username) Select Lpad((@p1 + 2)::Text, 6, '0'), @p0, Max(Bm_Slno) - 1, 50, 'ben' From Billmast;" &
                "Insert Into Receiptmast (Rp_No, Rpd_Date, Pt_No, Rp_Paytype, Rp_Amount, Docname, Username) Values (Lpad((@p1 + 3)::Text, 6, '0'), @p0, '0000000002', 'Cash', 300, 'Dr. Rao', 'ben');" &
                "Insert Into Refundreceiptmast (Rf_No, Rfd_Date, Rp_Slno, Rf_Amount, Username) Select Lpad((@p1 + 4)::Text, 6, '0'), @p0, Max(Rp_Slno), 100, 'ben' From Receiptmast;" &
                "Insert Into Patservice (Svc_No, Svd_Date, Ip_No, Sv_Paytype, Sv_Amount, Username) Values (Lpad((@p1 + 5)::Text, 6, '0'), @p0, 'IP1', 'Credit', 75.25, 'cara')",
                dtDate, intFirst)
    End Sub

    Sub Reset()
        Execute("Truncate Patservice, Ipadmiss, Refundreceiptmast, Receiptmast, Refundbillmast, Billmast, Patient Restart Identity; Update Hospital Set Hs_Decimal = 2")
    End Sub

End Module
