Imports System.Configuration
Imports System.Data
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Reads a bill and its lines for the incentive edit page, and writes back the doctor share
    ''' amounts edited there. Each method opens its own connection from the CAS connection string
    ''' and closes it before returning.
    ''' </summary>
    Public Class DoctorIncentiveBLL

        ''' <summary>
        ''' One row per procedure line of the bill, with the bill's header values repeated on each
        ''' row. The line's doctor is Doc_Name and the bill's doctor DOC_NAME, so both are quoted.
        ''' </summary>
        Public Function GetBillDetailsForIncentiveEdit(ByVal billSlno As String, ByVal mType As String) As DataTable
            Dim dtBill As New DataTable
            ' The inner joins drop a bill that has no lines or no matching patient row, so such a
            ' bill gives an empty table rather than a header row. Ordering by Bmc_Cnt, then
            ' procedure code, fixes the row order the edit grid shows.
            Dim strSql As String = "SELECT l.pd_alias AS alias, l.pd_name AS procedure, l.pd_code AS procedurecode, " &
                "l.doc_name AS ""Doc_Name"", l.units, l.rate, l.disc, l.discamt, l.netamt, l.bmn_docshper, " &
                "l.bmn_docshamt, l.deduct, l.copayamt, l.bmc_cnt, l.bmc_slno, p.pt_no, p.ptc_name, p.sac_alias, " &
                "p.ptc_desc, b.bmc_ipop, b.bm_no, to_char(b.bmd_date, 'DD/MM/YYYY') AS bmd_date, b.bmn_groamt, " &
                "b.bmn_netamt, b.rpn_ptpayable, b.bmn_tottax, b.bmn_totcess, b.bmn_credit, " &
                "b.doc_name AS ""DOC_NAME"", b.noninsuredamt " &
                "FROM bill b JOIN bill_line l ON l.bmc_slno = b.bmc_slno AND l.bmc_type = b.bmc_type " &
                "JOIN patient p ON p.pt_no = b.pt_no " &
                "WHERE b.bmc_slno = @billSlno AND b.bmc_type = @mType ORDER BY l.bmc_cnt, l.pd_code"
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                con.Open()
                Using cmd As New NpgsqlCommand(strSql, con)
                    ' The serial number is an integer column, so a non-numeric billSlno makes
                    ' Convert.ToInt32 throw a FormatException before the query runs.
                    cmd.Parameters.AddWithValue("billSlno", Convert.ToInt32(billSlno))
                    cmd.Parameters.AddWithValue("mType", mType)
                    Using dr As NpgsqlDataReader = cmd.ExecuteReader()
                        dtBill.Load(dr)
                    End Using
                End Using
            End Using
            Return dtBill
        End Function

        ''' <summary>
        ''' Stores each line's doctor share amount in one transaction. Returns True when all are stored.
        ''' </summary>
        Public Function UpdateDoctorShareAmount(ByVal lstDocShares As List(Of DoctorShareDto)) As Boolean
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                con.Open()
                ' All updates share this transaction. If any of them throws, Commit is never
                ' reached and disposing the transaction rolls it back, so either every share is
                ' stored or none is.
                Using trn As NpgsqlTransaction = con.BeginTransaction()
                    For Each docShare As DoctorShareDto In lstDocShares
                        ' A line is matched on all four key columns. A key that matches no row
                        ' updates nothing and raises no error.
                        Using cmd As New NpgsqlCommand("UPDATE bill_line SET bmn_docshamt = @shareAmt WHERE bmc_slno = @billSlno " &
                                "AND bmc_type = @type AND bmc_cnt = @bmcCnt AND pd_code = @pdCode", con, trn)
                            cmd.Parameters.AddWithValue("shareAmt", Convert.ToDecimal(docShare.Shareamt))
                            cmd.Parameters.AddWithValue("billSlno", Convert.ToInt32(docShare.Billslno))
                            cmd.Parameters.AddWithValue("type", docShare.Type)
                            cmd.Parameters.AddWithValue("bmcCnt", Convert.ToInt32(docShare.Bmccnt))
                            cmd.Parameters.AddWithValue("pdCode", docShare.Pdcode)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                    trn.Commit()
                End Using
            End Using
            ' Reached only after Commit, so a failure arrives as an exception rather than as
            ' False. An empty list commits an empty transaction and still returns True.
            Return True
        End Function

    End Class

End Namespace
