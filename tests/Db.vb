Imports System.Configuration
Imports Npgsql

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

'The tests' own rows in the hospital database: each test starts from empty bill tables.
Module Db

    Sub Execute(ByVal strSql As String)
        Using objConnection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            objConnection.Open()
            Using objCommand As New NpgsqlCommand(strSql, objConnection)
                objCommand.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Function SqlDate(ByVal dtDate As Date) As String
        Return "Date '" & dtDate.ToString("yyyy-MM-dd") & "'"
    End Function

    'One bill of each module on the day: L 000001 and LR 000003 for JOHN SMITH (OP), R 000002 (IP), O 000004, OR 000005 and S 000006 for MARY JONES.
    Sub AddBills(ByVal dtDate As Date, Optional ByVal intFirst As Integer = 1)
        Dim strDate As String = SqlDate(dtDate)
        Dim strNo = Function(intNo As Integer) "'" & (intFirst + intNo - 1).ToString("000000") & "'"
        Execute("Insert Into Patient Values ('0000000001', 'Mr.', 'JOHN SMITH'), ('0000000002', 'Mrs', 'MARY JONES') On Conflict Do Nothing;" &
                "Insert Into Ipadmiss Values ('IP1', '0000000002', 'Dr. Menon') On Conflict Do Nothing;" &
                "Insert Into Billmast (Bm_No, Bmd_Date, Bm_Module, Bm_Iptype, Pt_No, Sac_Alias, Ptc_Name, Bm_Paytype, Bm_Amount, Docname, Username) Values " &
                "(" & strNo(1) & ", " & strDate & ", 'L', 'O', '0000000001', 'Mr.', 'JOHN SMITH', 'Cash', 150.5, 'Dr. Rao', 'anna')," &
                "(" & strNo(2) & ", " & strDate & ", 'R', 'I', '0000000002', 'Mrs', 'MARY JONES', 'Credit', 900, 'Dr. Iyer', 'anna');" &
                "Insert Into Refundbillmast (Rf_No, Rfd_Date, Bm_Slno, Rf_Amount, Username) Select " & strNo(3) & ", " & strDate & ", Max(Bm_Slno) - 1, 50, 'ben' From Billmast;" &
                "Insert Into Receiptmast (Rp_No, Rpd_Date, Pt_No, Rp_Paytype, Rp_Amount, Docname, Username) Values (" & strNo(4) & ", " & strDate & ", '0000000002', 'Cash', 300, 'Dr. Rao', 'ben');" &
                "Insert Into Refundreceiptmast (Rf_No, Rfd_Date, Rp_Slno, Rf_Amount, Username) Select " & strNo(5) & ", " & strDate & ", Max(Rp_Slno), 100, 'ben' From Receiptmast;" &
                "Insert Into Patservice (Svc_No, Svd_Date, Ip_No, Sv_Paytype, Sv_Amount, Username) Values (" & strNo(6) & ", " & strDate & ", 'IP1', 'Credit', 75.25, 'cara')")
    End Sub

    Sub Reset()
        Execute("Truncate Patservice, Ipadmiss, Refundreceiptmast, Receiptmast, Refundbillmast, Billmast, Patient Restart Identity; Update Hospital Set Hs_Decimal = 2")
    End Sub

End Module
