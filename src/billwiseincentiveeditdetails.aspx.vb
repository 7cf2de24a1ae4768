' Shows one bill's line items so each line's doctor share amount can be edited, then saves those
' amounts. Page_Load reads the hospital's decimal setting and calls GetBillDetails, which loads
' the bill named by the billSlno and mType query values into read-only header labels and a
' repeater of formatted line rows. On save, btSave_Click reads the bill again with the same query
' values and checks each share entered in the repeater against that line's net amount, matched
' through FindBillLine. Nothing is saved unless every entered share passes.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Data
Imports System.Web.Security
Imports System.IO

Partial Class DoctorIncentive_BillwiseIncentiveEditDetails
    Inherits System.Web.UI.Page

    Dim _genFun As New GenFunction
    ''' <summary>
    ''' ASP.NET builds a new page object for each request, so this is only set during the first,
    ''' non-postback load and is 0 on every postback.
    ''' </summary>
    Dim decimalCount As Integer
    Dim _docIncBll As New DoctorIncentiveBLL


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The session check runs on every request, postbacks included, before any bill data is
            ' read.
            _genFun.CheckSession()
            If IsPostBack = False Then

                Dim hspdomain As New HospitalBLL
                Dim _Criteria As New Criteria
                ' The first hospital record returned for an empty Criteria supplies the decimal
                ' setting.
                Dim hospital As HospitalDto = hspdomain.Retrieve(_Criteria)(0)

                decimalCount = Convert.ToInt32(hospital.HospitalDecimal)
                ' The hidden field gets 2 when the setting is 0, but decimalCount itself keeps the
                ' raw value for the formatting done on the server.
                hidDecimal.Value = IIf(decimalCount = 0, 2, decimalCount)

                GetBillDetails()

            End If
        Catch ex As Exception
            ' Failures are logged and not rethrown, so the page still renders with whatever was
            ' bound before the error.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a table of display strings rather than numbers, so the repeater binds already
    ''' formatted text.
    ''' </summary>
    Public Sub GetBillDetails()
        Try

            Dim strBillslno As String = Request.QueryString("billSlno")
            Dim strMType As String = Request.QueryString("mType")
            Dim dtBill As DataTable = _docIncBll.GetBillDetailsForIncentiveEdit(strBillslno, strMType)
            Dim dtGrid As DataTable
            Dim drNew As DataRow
            Dim dblDeduct As Decimal = 0.0
            Dim dblCopay As Decimal = 0.0
            dtGrid = New DataTable
            dtGrid.Columns.Add("Slno")
            dtGrid.Columns.Add("Alias")
            dtGrid.Columns.Add("Procedure")
            dtGrid.Columns.Add("ProcedureCode")
            dtGrid.Columns.Add("Doctor")
            dtGrid.Columns.Add("Units")
            dtGrid.Columns.Add("Rate")
            dtGrid.Columns.Add("Disc%")
            dtGrid.Columns.Add("DiscAmt")
            dtGrid.Columns.Add("NetAmt")
            dtGrid.Columns.Add("Share%")
            dtGrid.Columns.Add("ShareAmt")
            dtGrid.Columns.Add("Bmc_Cnt")

            ' An mType outside these six codes leaves the bill type box as the markup sets it.
            If strMType = "L" Then
                txtBillType.Value = "Lab Bill"
            ElseIf strMType = "LR" Then
                txtBillType.Value = "Lab Bill Refund"
            ElseIf strMType = "R" Then
                txtBillType.Value = "Radiology Bill"
            ElseIf strMType = "O" Then
                txtBillType.Value = "Op Bill"
            ElseIf strMType = "OR" Then
                txtBillType.Value = "Op Bill Refund"
            ElseIf strMType = "S" Then
                txtBillType.Value = "Service Entry"
            End If

            If dtBill.Rows.Count > 0 Then
                For i As Integer = 0 To dtBill.Rows.Count - 1
                    drNew = dtGrid.NewRow()
                    drNew("Slno") = i + 1
                    drNew("Alias") = dtBill.Rows(i)("Alias").ToString()
                    drNew("Procedure") = dtBill.Rows(i)("Procedure").ToString()
                    drNew("ProcedureCode") = dtBill.Rows(i)("ProcedureCode").ToString()
                    drNew("Doctor") = dtBill.Rows(i)("Doc_Name").ToString()
                    ' The FormatNumber arguments are value, decimals, leading digit, negative
                    ' parentheses and grouping. Passing False last turns off thousands separators,
                    ' so 1234.5 with two decimals shows as "1234.50".
                    drNew("Units") = FormatNumber(dtBill.Rows(i)("Units").ToString(), 3)
                    drNew("Rate") = FormatNumber(dtBill.Rows(i)("Rate").ToString(), decimalCount, , , False)
                    drNew("Disc%") = FormatNumber(dtBill.Rows(i)("Disc").ToString(), 2)
                    drNew("DiscAmt") = FormatNumber(dtBill.Rows(i)("DiscAmt").ToString(), decimalCount, , , False)
                    drNew("NetAmt") = FormatNumber(dtBill.Rows(i)("NetAmt").ToString(), decimalCount, , , False)
                    drNew("Share%") = FormatNumber(dtBill.Rows(i)("Bmn_Docshper").ToString(), 2)
                    drNew("ShareAmt") = FormatNumber(dtBill.Rows(i)("Bmn_Docshamt").ToString(), decimalCount, , , False)
                    dblDeduct += Convert.ToDouble(dtBill.Rows(i)("Deduct").ToString())
                    dblCopay += Convert.ToDouble(dtBill.Rows(i)("CoPayAmt").ToString())
                    ' Bmc_Cnt and ProcedureCode are kept per row because btSave_Click reads them
                    ' back from hidden fields to find the matching bill line.
                    drNew("Bmc_Cnt") = dtBill.Rows(i)("Bmc_Cnt").ToString()
                    dtGrid.Rows.Add(drNew)
                    dtGrid.AcceptChanges()
                Next
                ' Patient and bill header values come from the first row only, so all rows are
                ' taken to belong to one bill.
                txtPatientID.Value = dtBill.Rows(0)("PT_NO").ToString()
                txtPatientName.Value = dtBill.Rows(0)("PTC_NAME").ToString()
                txtSalutation.Value = dtBill.Rows(0)("SAC_ALIAS").ToString()
                txtPatientType.Value = dtBill.Rows(0)("PTC_DESC").ToString()
                ' Any value other than "I", including a blank one, is shown as OP.
                If dtBill.Rows(0)("BMC_IPOP").ToString() = "I" Then
                    lblBillMode.InnerText = "IP"
                Else
                    lblBillMode.InnerText = "OP"
                End If
                lblBillNo.InnerText = dtBill.Rows(0)("Bm_No").ToString()
                hidBillslno.Value = dtBill.Rows(0)("Bmc_Slno").ToString()
                lblBillDate.InnerText = dtBill.Rows(0)("Bmd_Date").ToString()
                lblGross.InnerText = FormatNumber(dtBill.Rows(0)("Bmn_Groamt").ToString(), decimalCount, , , False)
                lblNet.InnerText = FormatNumber(dtBill.Rows(0)("Bmn_Netamt").ToString(), decimalCount, , , False)
                lblPatientPay.InnerText = FormatNumber(dtBill.Rows(0)("Rpn_Ptpayable").ToString(), decimalCount, , , False)
                lblTax.InnerText = FormatNumber(dtBill.Rows(0)("Bmn_Tottax").ToString(), decimalCount, , , False)
                lblCess.InnerText = FormatNumber(dtBill.Rows(0)("Bmn_Totcess").ToString(), decimalCount, , , False)

                ' A blank credit amount is shown as zero in the hospital's decimal format.
                If dtBill.Rows(0)("BMN_CREDIT").ToString() <> "" Then
                    lblCreditAmount.InnerText = FormatNumber(dtBill.Rows(0)("BMN_CREDIT").ToString(), decimalCount, , , False)
                Else
                    lblCreditAmount.InnerText = FormatNumber(0, decimalCount, , , False)
                End If

                txtDoctor.Value = dtBill.Rows(0)("DOC_NAME").ToString()
                lblNonInsured.InnerText = FormatNumber(dtBill.Rows(0)("noninsuredAmt").ToString(), decimalCount, , , False)
                lblDuduct.InnerText = FormatNumber(dblDeduct, decimalCount, , , False)
                lblCoPayment.InnerText = FormatNumber(dblCopay, decimalCount, , , False)

                ' Binding Nothing first clears any items left from an earlier bind before the new
                ' rows are added.
                RptProcedReq.DataSource = Nothing
                RptProcedReq.DataBind()
                RptProcedReq.DataSource = dtGrid
                RptProcedReq.DataBind()
            Else
                ' Binding the empty result leaves the repeater with no items.
                RptProcedReq.DataSource = dtBill
                RptProcedReq.DataBind()
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Try
            Dim lstDocShares As New List(Of DoctorShareDto)
            Dim _doctorShare As DoctorShareDto
            Dim dblMaxShAmt As Double
            Dim dblShAmt As Double
            ' The bill is read again here instead of trusting values posted from the page, so the
            ' net-amount limit comes from the stored bill line.
            Dim dtBill As DataTable = _docIncBll.GetBillDetailsForIncentiveEdit(Request.QueryString("billSlno"), Request.QueryString("mType"))
            For i As Integer = 0 To RptProcedReq.Items.Count - 1
                ' With late binding, the text box string is converted to a number for this test.
                ' Text that can't be converted throws, which the Catch reports as not updated.
                ' Blank or zero shares are skipped, so they are never sent for update.
                If DirectCast(RptProcedReq.Items(i).FindControl("txtShareAmt"), HtmlInputText).Value > 0
                    _doctorShare = New DoctorShareDto
                    _doctorShare.Billslno = hidBillslno.Value
                    _doctorShare.Type = Request.QueryString("mType")
                    Dim strBmccnt As String = DirectCast(RptProcedReq.Items(i).FindControl("hidBmccnt"), HtmlInputHidden).Value
                    Dim strPdcode As String = DirectCast(RptProcedReq.Items(i).FindControl("hidProcdreCode"), HtmlInputHidden).Value
                    _doctorShare.Bmccnt = strBmccnt
                    _doctorShare.Pdcode = strPdcode
                    dblShAmt = DirectCast(RptProcedReq.Items(i).FindControl("txtShareAmt"), HtmlInputText).Value
                    ' Billslno starts from the hidden field but is replaced by the matched line's
                    ' Bmc_Slno when a line is found.
                    Dim drBill As DataRow = FindBillLine(dtBill, strBmccnt, strPdcode)
                    If drBill IsNot Nothing Then
                        dblMaxShAmt = Convert.ToDouble(drBill("NetAmt").ToString())
                        _doctorShare.Billslno = drBill("Bmc_Slno").ToString()
                    End If
                    ' OrElse stops the check when no line matches, so an old dblMaxShAmt is never
                    ' used. For a line with net 500, a share of 600 is rejected while a share of
                    ' 500 passes.
                    If drBill Is Nothing OrElse dblShAmt > dblMaxShAmt
                        Dim rwSelected As HtmlTableRow = RptProcedReq.Items(i).FindControl("rwSeleceted")
                        ' Only the first failing row is highlighted and the method stops there, so
                        ' rows after it are not checked.
                        rwSelected.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
                        _genFun.RunScript(Me, "ShowError('Warning','Share amount cannot be greater than Net amount');", False)
                        RptProcedReq.Focus()
                        ' Leaving before the update means a single bad line blocks saving every
                        ' line, including lines already accepted.
                        Exit Sub
                    End If
                    _doctorShare.Shareamt = dblShAmt
                    lstDocShares.Add(_doctorShare)
                End If
            Next
            If IsNothing(lstDocShares) = False Then
                ' The success message appears only when the update returns True. A False return
                ' shows no message at all.
                If _docIncBll.UpdateDoctorShareAmount(lstDocShares)
                    _genFun.RunScript(Me, "ShowError('Info','Data updated successfully');", False)
                End If
            End If
        Catch ex As Exception
            ' Errors are logged, and the user is told that nothing was saved.
            _genFun.RunScript(Me, "ShowError('Warning','Data not updated');", False)
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first row whose Bmc_Cnt and ProcedureCode both match as strings. Later
    ''' duplicates are ignored, and Nothing is returned for a missing table or when no row matches.
    ''' </summary>
    Private Function FindBillLine(ByVal dtBill As DataTable, ByVal strBmccnt As String, ByVal strPdcode As String) As DataRow
        If dtBill Is Nothing Then Return Nothing
        For Each drBill As DataRow In dtBill.Rows
            If drBill("Bmc_Cnt").ToString() = strBmccnt AndAlso drBill("ProcedureCode").ToString() = strPdcode Then
                Return drBill
            End If
        Next
        Return Nothing
    End Function

End Class
