' Code-behind for a page that computes and saves stock reorder levels for medicine items from
' their sales over a date range. The user picks medicine categories in a footer-driven repeater
' (RptrMedCategory), and the chosen codes travel between postbacks in each row's hidden fields.
' The user also enters quantity bounds and three reorder levels. Load runs Process, which
' validates, fetches per-item sales, scales them by the entered numbers per day of the range and
' binds the results to RptrReorderSettings for editing. SaveButton_Click then re-validates each
' edited row and inserts it. The set-level button runs ProcessRLevel instead, which sends only
' item codes plus the page-level numbers to a separate update routine.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class ReorderLevelSettings
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request from Page_Load, so the date picker is set up again after each postback
    ''' and the page returns to its input view. Load fires before postback event handlers, so any
    ''' view-switch script a handler adds (such as ChagePageView) is requested after this one.
    ''' </summary>
    Public Sub ClientSideJavaScriptExecute()

        Dim oGenFun As New GenFunction
        oGenFun.RunScript(Me, "Datepicker();", True)
        oGenFun.RunScript(Me, "changeToPageLoadView();", True)

    End Sub

    ''' <summary>
    ''' One GenFunction instance shared by the handlers below for date parsing, script registration
    ''' and logging.
    ''' </summary>
    Dim _genFun As New GenFunction
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim oGenFun As New GenFunction
        ' The session check runs before anything else on every request, including postbacks.
        oGenFun.CheckSession()

        ClientSideJavaScriptExecute()
        If Not IsPostBack Then
            ' InvariantCulture keeps the "/" separators literal whatever the server culture is, so
            ' the value matches the "dd/MM/yyyy" pattern that ConvertToDate parses later.
            txtToDate.Value = Date.Now.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            ' The default range runs from ten days before today to today. Left as is, it gives
            ' DivDays = 10 in Process.
            txtFromDate.Value = Date.Now.Date.AddDays(-10).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            ' With no argument this binds an empty table, so only the footer row appears, ready
            ' for the first category to be added.
            BindrptMedCategory()
            BtnSetRLevel.Attributes.Add("onclick", "javascript:SetConfirm();")
        End If
    End Sub
    ''' <summary>
    ''' Builds a jQuery snippet that fills and shows #divMessage, or hides it when the message is
    ''' empty. With bAutoHide, it fades the message out after 4000 ms.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim sJs As String = ""
        If sMessage = "" Then
            sJs = "$('#divMessage').html('').hide();"
        Else
            ' The message is inserted between single quotes inside the script, so a message
            ' containing an apostrophe ends the JavaScript string early.
            sJs = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            If bAutoHide Then
                sJs += "$('#divMessage').delay(4000).fadeOut('slow');"
            End If
        End If
        ' ScriptManager skips a second block registered with the same type and key. The timestamp
        ' plus a random number gives each call its own key, so several messages in one request are
        ' all emitted.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), sJs, True)
    End Sub
    ''' <summary>
    ''' With addAll set, this binds every medicine category and stores the table in
    ''' ViewState("MedCatCode"). Otherwise, or when no categories exist, it binds an empty table so
    ''' only the footer shows. It always returns True.
    ''' </summary>
    Private Function BindrptMedCategory(Optional addAll As Boolean = False) As Boolean
        Dim objIndentBLL As New IndentBLL
        Dim objDtb As New DataTable
        If addAll Then
            objDtb = objIndentBLL.GetMedicineCategory("", "Get")
            If (objDtb.Rows.Count > 0) Then
                RptrMedCategory.DataSource = objDtb
                RptrMedCategory.DataBind()
                ViewState("MedCatCode") = objDtb
            Else
                RptrMedCategory.DataSource = New DataTable()
                RptrMedCategory.DataBind()
            End If
        Else
            RptrMedCategory.DataSource = New DataTable()
            RptrMedCategory.DataBind()

        End If
        With RptrMedCategory
            ' The last child control of the repeater is treated as the footer row. Its txt_MedCat
            ' input gets focus so the user can type the next category.
            RptrMedCategory.Controls(RptrMedCategory.Controls.Count - 1).Controls(0).FindControl("txt_MedCat").Focus()
        End With
        Return True
    End Function

    ''' <summary>
    ''' Every command rebuilds the category list from the hidden fields of the rendered rows,
    ''' because the repeater's DataSource is not kept across postbacks. The rebuilt table is then
    ''' bound again.
    ''' </summary>
    Protected Sub RptrMedCategory_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs) Handles RptrMedCategory.ItemCommand
        Dim i As Integer = 0
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim c As Integer = 0
        Dim GF As New GenFunction
        ' Column names match the Eval bindings the repeater rows rely on. MedCatSlNo carries the
        ' same code as MC_CODE.
        dt.Columns.Add("SlNo")
        dt.Columns.Add("MedCatSlNo")
        dt.Columns.Add("MC_CODE")
        dt.Columns.Add("MCC_DESC")
        Select Case e.CommandName
            Case "AddRow"
                With RptrMedCategory.Controls(RptrMedCategory.Controls.Count - 1).Controls(0)
                    ' A category counts as selected only when both the visible text and the hidden
                    ' code in the footer are filled. Text typed without choosing an entry leaves
                    ' the code empty and is rejected here.
                    If (CType(.FindControl("txt_MedCat"), HtmlInputText).Value.Length = 0 _
                        Or CType(.FindControl("hdnFooterMedCatCode"), HtmlInputHidden).Value.Length = 0) Then
                        GF.RunScript(Me, "ShowError('Warning','Medicine Category not selected');", False)
                        CType(.FindControl("txt_MedCat"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                End With
                With RptrMedCategory
                    dt.Clear()
                    ' Copies the categories already listed, numbering them 1, 2, 3… in their
                    ' current display order.
                    For i = 0 To RptrMedCategory.Items.Count - 1
                        dr = dt.NewRow
                        c += 1
                        dr("Slno") = c
                        dr("MedCatSlNo") = CType(.Items(i).FindControl("hdnMedCatCode"), HtmlInputHidden).Value
                        dr("MC_CODE") = CType(.Items(i).FindControl("hdnMedCatCode"), HtmlInputHidden).Value
                        dr("MCC_DESC") = CType(.Items(i).FindControl("hdnMedCatName"), HtmlInputHidden).Value
                        dt.Rows.Add(dr)
                    Next
                End With
                With RptrMedCategory.Controls(RptrMedCategory.Controls.Count - 1).Controls(0)
                    ' Duplicate check on the code. Single quotes are doubled so a code containing
                    ' an apostrophe does not break the DataTable.Select filter expression.
                    If dt.Select("MC_CODE='" & CType(.FindControl("hdnFooterMedCatCode"), HtmlInputHidden).Value.Replace("'", "''") & "'").Count = 0 Then
                        dr = dt.NewRow
                        c += 1
                        dr("SlNo") = c
                        dr("MedCatSlNo") = CType(.FindControl("hdnFooterMedCatCode"), HtmlInputHidden).Value
                    Else
                        GF.RunScript(Me, "ShowError('Warning','Requested Medicine Category Already Added');", False)
                        CType(.FindControl("txt_MedCat"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    dr("MC_CODE") = CType(.FindControl("hdnFooterMedCatCode"), HtmlInputHidden).Value
                    dr("MCC_DESC") = CType(.FindControl("txt_MedCat"), HtmlInputText).Value
                    ' This repeats the duplicate test from above. The earlier branch has already
                    ' exited on a duplicate, so here it is always true and the new row is added.
                    If dt.Select("MC_CODE='" & CType(.FindControl("hdnFooterMedCatCode"), HtmlInputHidden).Value.Replace("'", "''") & "'").Count = 0 Then
                        dt.Rows.Add(dr)
                    End If

                End With
                dt.AcceptChanges()
                Dim dvTable As New DataTable
                ' Rebinds the list sorted by description. SlNo values keep the numbers assigned
                ' before sorting, so they are not in order after a new entry sorts between others.
                dvTable = dt.Select("", "MCC_DESC ASC").CopyToDataTable
                RptrMedCategory.DataSource = dvTable
                RptrMedCategory.DataBind()
                RptrMedCategory.Controls(RptrMedCategory.Controls.Count - 1).Controls(0).FindControl("txt_MedCat").Focus()
                ' Keeps the sorted list in ViewState, just as BindrptMedCategory(True) does.
                ViewState("MedCatCode") = dvTable
            ' Rebuilds the list without the row whose code equals the trimmed CommandArgument. The
            ' counter still advances for the skipped row: deleting the second of three rows leaves
            ' SlNo values 1 and 3.
            Case "DeleteRow"
                With RptrMedCategory
                    dt.Clear()
                    For i = 0 To RptrMedCategory.Items.Count - 1
                        dr = dt.NewRow
                        c += 1
                        dr("SlNo") = c
                        dr("MC_CODE") = CType(.Items(i).FindControl("hdnMedCatCode"), HtmlInputHidden).Value
                        dr("MCC_DESC") = CType(.Items(i).FindControl("hdnMedCatName"), HtmlInputHidden).Value
                        If CType(.Items(i).FindControl("hdnMedCatCode"), HtmlInputHidden).Value <> e.CommandArgument.ToString.Trim Then
                            dt.Rows.Add(dr)
                        End If
                    Next
                End With
                dt.AcceptChanges()
                RptrMedCategory.DataSource = dt
                RptrMedCategory.DataBind()
                With RptrMedCategory
                    RptrMedCategory.Controls(RptrMedCategory.Controls.Count - 1).Controls(0).FindControl("txt_MedCat").Focus()
                End With
            ' Empties only the footer inputs. The listed categories are rebuilt from their hidden
            ' fields on the next command.
            Case "ClearTxt"
                With RptrMedCategory.Controls(RptrMedCategory.Controls.Count - 1).Controls(0)
                    CType(.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = ""
                    CType(.FindControl("txt_MedCat"), HtmlInputText).Value = ""
                    CType(.FindControl("hdnFooterMedCatCode"), HtmlInputHidden).Value = ""
                End With
        End Select

        ' Client-side focus on the footer textbox after each command that did not exit early. It
        ' backs up the server-side Focus calls above.
        GF.RunScript(Me, "$('#" + RptrMedCategory.Controls(RptrMedCategory.Controls.Count - 1).Controls(0).FindControl("txt_MedCat").ClientID + "').focus();", False)
    End Sub
    ''' <summary>
    ''' Checking the box lists every category. Unchecking it replaces the list with an empty one,
    ''' which drops all categories added by hand.
    ''' </summary>
    Protected Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        If chkAll.Checked Then
            BindrptMedCategory(True)
        Else
            BindrptMedCategory()
        End If
    End Sub

    ''' <summary>
    ''' Returns the first failed rule as a user message and moves focus to the offending field, or
    ''' returns "" when all rules pass. Whatever is passed in is discarded.
    ''' </summary>
    Public Function Validate(ByVal errorstring As String) As String
        errorstring = ""
        Dim ReorderMinNumber As Integer
        Dim ReorderMaxNumber As Integer
        Dim ReorderRMinNumber As Integer
        Dim ReorderRMaxNumber As Integer
        Dim ReorderRMedNumber As Integer

        ' The numeric rules run only when no field is empty. When any field is empty, the first
        ' empty field is reported instead, in the order of the checks below.
        If txtMin.Value = "" Or txtMax.Value = "" Or txtRMin.Value = "" Or _
           txtRMax.Value = "" Or txtRMed.Value = "" Or txtFromDate.Value = "" Or txtToDate.Value = "" Then
            If txtFromDate.Value = "" Then
                txtFromDate.Focus()
                errorstring = "Enter From Date"
                Return errorstring
            End If
            If txtToDate.Value = "" Then
                txtToDate.Focus()
                errorstring = "Enter To Date"
                Return errorstring
            End If
            If txtMin.Value = "" Then
                txtMin.Focus()
                errorstring = "Minimum Quantity Cannot be Empty"
                Return errorstring
            End If
            If txtMax.Value = "" Then
                txtMax.Focus()
                errorstring = "Maximum Quantity Cannot be Empty"
                Return errorstring
            End If
            If txtRMin.Value = "" Then
                txtRMin.Focus()
                errorstring = "Minimum Reorder Level Cannot be Empty"
                Return errorstring
            End If
            If txtRMed.Value = "" Then
                txtRMed.Focus()
                errorstring = "Medium Reorder Level Cannot be Empty"
                Return errorstring
            End If
            If txtRMax.Value = "" Then
                txtRMax.Focus()
                errorstring = "Maximum Reorder Level Cannot be Empty"
                Return errorstring
            End If
        Else
            Dim dtFromDate As Date
            Dim dtToDate As Date
            ' CType to Integer throws on non-numeric text. Both callers run Validate inside a Try,
            ' so such input ends in their Catch, which logs the error and returns False.
            ReorderMinNumber = CType(txtMin.Value, Integer)
            ReorderMaxNumber = CType(txtMax.Value, Integer)
            ReorderRMinNumber = CType(txtRMin.Value, Integer)
            ReorderRMaxNumber = CType(txtRMax.Value, Integer)
            ReorderRMedNumber = CType(txtRMed.Value, Integer)
            If Not _genFun.ConvertToDate(txtFromDate.Value, dtFromDate, "dd/MM/yyyy") Then
                txtFromDate.Focus()
                errorstring = "Error in From Date"
                Return errorstring
            End If

            If Not _genFun.ConvertToDate(txtToDate.Value, dtToDate, "dd/MM/yyyy") Then
                txtToDate.Focus()
                errorstring = "Error in To Date"
                Return errorstring
            End If

            ' An equal From and To date passes. Process then treats the zero-day range as one day.
            If (DateDiff("d", dtFromDate, dtToDate) < 0) Then
                txtFromDate.Focus()
                errorstring = "From Date cannot be greater than To Date"
                Return errorstring
            End If

            If ReorderMinNumber < 0 Then
                txtMin.Focus()
                errorstring = "Minimum Quantity must be greater than zero"
                Return errorstring
            End If
            If ReorderMaxNumber < 0 Then
                txtMax.Focus()
                errorstring = "Maximum Quantity must be greater than zero"
                Return errorstring
            End If

            ' Equal bounds are allowed only when one of them is zero, so 0 and 0 passes but 5 and
            ' 5 does not.
            If ReorderMinNumber = ReorderMaxNumber And ReorderMinNumber > 0 And ReorderMaxNumber > 0 Then
                txtMin.Focus()
                errorstring = "Minimum Quantity and Maximum Quantity cannot be same"
                Return errorstring
            End If
            If ReorderMinNumber > ReorderMaxNumber Then
                txtMin.Focus()
                errorstring = "Minimum Quantity cannot be greater than Maximum Quantity"
                Return errorstring
            End If

            If ReorderRMinNumber < 0 Then
                txtRMin.Focus()
                errorstring = "Minimum Reoder Level must be greater than zero"
                Return errorstring
            End If
            If ReorderRMaxNumber < 0 Then
                txtRMax.Focus()
                errorstring = "Maximum Reoder Level must be greater than zero"
                Return errorstring
            End If
            If ReorderRMedNumber < 0 Then
                txtRMed.Focus()
                errorstring = "Medium Reoder Level must be greater than zero"
                Return errorstring
            End If
            ' The reorder levels must satisfy RMin ≤ RMed ≤ RMax. The Less-than check on RMed
            ' further down can never fire once this one passes, because it tests the same pair.
            If ReorderRMinNumber > ReorderRMedNumber Then
                txtRMin.Focus()
                errorstring = "Minimum Reorder Level cannot be greater than Medium Reorder Level"
                Return errorstring
            End If
            If ReorderRMinNumber > ReorderRMaxNumber Then
                txtRMin.Focus()
                errorstring = "Minimum Reorder Level cannot be greater than Maximum Reorder Level"
                Return errorstring
            End If
            If ReorderRMedNumber > ReorderRMaxNumber Then
                txtRMed.Focus()
                errorstring = "Medium Reorder Level cannot be greater than Maximum Reorder Level"
                Return errorstring
            End If
            If ReorderRMedNumber < ReorderRMinNumber Then
                txtRMed.Focus()
                errorstring = "Medium Reorder Level cannot be Less than Minimum Reorder Level"
                Return errorstring
            End If
            ' Each reorder level must also lie within the quantity bounds. For example, Min 10,
            ' Max 100, RMin 20, RMed 50, RMax 80 passes, but RMin 5 fails the check after this
            ' one, because 10 > 5.
            If ReorderMaxNumber < ReorderRMinNumber Then
                txtMax.Focus()
                errorstring = "Minimum Reorder Level Must be Less than Maximum Quantity"
                Return errorstring
            End If
            If ReorderMinNumber > ReorderRMinNumber Then
                txtMin.Focus()
                errorstring = "Minimum Reorder Level Must be Greater than Minimum Quantity "
                Return errorstring
            End If
            If ReorderMaxNumber < ReorderRMedNumber Then
                txtMax.Focus()
                errorstring = "Medium Reorder Level Must be Less than Maximum Quantity"
                Return errorstring
            End If
            If ReorderMinNumber > ReorderRMedNumber Then
                txtMin.Focus()
                errorstring = "Medium Reorder Level  Must be Greater than Minimum Quantity"
                Return errorstring
            End If
            If ReorderMaxNumber < ReorderRMaxNumber Then
                txtMax.Focus()
                errorstring = "Maximum Reorder Level Must be Less than  Maximum Quantity"
                Return errorstring
            End If
            If ReorderMinNumber > ReorderRMaxNumber Then
                txtRMin.Focus()
                errorstring = "Maximum Reorder Level Must be Greater than Minimum Quantity"
                Return errorstring
            End If
            ' Rejects Min matching RMed or RMax, or RMed matching RMax, but only when Min and RMax
            ' are both positive.
            If (ReorderMinNumber = ReorderRMedNumber Or ReorderRMedNumber = ReorderRMaxNumber Or ReorderMinNumber = ReorderRMaxNumber) And _
               ReorderMinNumber > 0 And ReorderRMaxNumber > 0 Then
                txtRMin.Focus()
                errorstring = "Reorder Level Quantity Cannot be Same"
                Return errorstring
            End If

        End If
        ' Checked even when the numeric rules passed: at least one category row must be listed.
        If (RptrMedCategory.Items.Count = 0) Then
            errorstring = "Select any Medicine Category "
            chkAll.Focus()
            Return errorstring
        End If
        Return errorstring
    End Function

    ''' <summary>
    ''' Returns a String. The Boolean results below become "True" or "False", which is what
    ''' btnLoad_ServerClick compares against. Validation messages and "NoData" pass through as they
    ''' are.
    ''' </summary>
    Public Function Process() As String
        Dim objIndentBLL As New IndentBLL
        Dim objReorderSettingsDto As New ReorderSettingsDto
        Dim dtblReorderResult As New DataTable
        Dim ErrorString As String = ""
        Dim objDt As New DataTable
        Try
            ErrorString = Validate(ErrorString)
            If ErrorString <> "" Then
                Return ErrorString
            End If
            Dim hdnCode As HtmlInputHidden
            ' Collects the code of every listed category from its hidden field.
            For count As Integer = 0 To RptrMedCategory.Items.Count - 1
                hdnCode = CType(RptrMedCategory.Items(count).FindControl("hdnMedCatCode"), HtmlInputHidden)
                objReorderSettingsDto.ReorderMedCat.Add(hdnCode.Value)
            Next
            ' The full category list is fetched only to count it into hdnProCount.
            objDt = objIndentBLL.GetMedicineCategory("", "Get")
            If Not IsNothing(objDt) Then
                If (objDt.Rows.Count > 0) Then
                    hdnProCount.Value = objDt.Rows.Count
                End If
            End If
            ' When the number selected equals the total count, the list is replaced by the single
            ' value "ALL". For example, with 12 categories in all and 12 listed, only "ALL" is
            ' sent. hdnProCount keeps its previous value when the fetch returns no rows.
            If objReorderSettingsDto.ReorderMedCat.Count = hdnProCount.Value Then
                objReorderSettingsDto.ReorderMedCat.Clear()
                objReorderSettingsDto.ReorderMedCat.Add("ALL")
            End If
            Dim dtFromDate As Date
            Dim dtToDate As Date
            ' Validate has already checked both dates, so the results of these conversions are not
            ' checked again.
            _genFun.ConvertToDate(txtFromDate.Value, dtFromDate, "dd/MM/yyyy")
            _genFun.ConvertToDate(txtToDate.Value, dtToDate, "dd/MM/yyyy")
            objReorderSettingsDto.ReorderFromDate = dtFromDate
            objReorderSettingsDto.ReorderToDate = dtToDate
            objReorderSettingsDto.ReorderMin = txtMin.Value
            objReorderSettingsDto.ReorderMax = txtMax.Value
            objReorderSettingsDto.ReorderRMin = txtRMin.Value
            objReorderSettingsDto.ReorderRMed = txtRMed.Value
            objReorderSettingsDto.ReorderRMax = txtRMax.Value
            ' Days in the range, used as the divisor for the per-day rate. A same-day range would
            ' give 0, so it is raised to 1 to avoid dividing by zero.
            Dim DivDays As Integer = DateDiff("d", dtFromDate, dtToDate)
            If DivDays = 0 Then
                DivDays = 1
            End If
            Dim nSales As Integer = 0

            Dim objResultDT As New DataTable
            Dim objDTRow As DataRow
            objResultDT.Columns.Add("ITC_DESC")
            objResultDT.Columns.Add("MCC_DESC")
            objResultDT.Columns.Add("SALES")
            objResultDT.Columns.Add("IT_CODE")
            objResultDT.Columns.Add("MINSTOCK")
            objResultDT.Columns.Add("MAXSTOCK")
            objResultDT.Columns.Add("MINROL")
            objResultDT.Columns.Add("MAXROL")
            objResultDT.Columns.Add("MEDROL")

            Dim dMinRol As Double
            Dim dMaxStock As Double
            Dim dMinStock As Double
            Dim dMaxRol As Double
            Dim dMedRol As Double

            ' GetReorderList is called once here to test for Nothing and again below for the data,
            ' so the query runs twice.
            If Not IsNothing(objIndentBLL.GetReorderList(objReorderSettingsDto, Request("Module"))) Then

                dtblReorderResult = objIndentBLL.GetReorderList(objReorderSettingsDto, Request("Module"))

                For Count As Integer = 0 To dtblReorderResult.Rows.Count - 1
                    objDTRow = objResultDT.NewRow
                    ' SALES goes through ToString into an Integer, so a fractional sales figure is
                    ' rounded on assignment.
                    nSales = dtblReorderResult.Rows(Count).Item("SALES").ToString()

                    ' Each value is sales × entered number ÷ days, rounded up below. For example,
                    ' sales 7, Min 3 and a 10-day range give 2.1, stored as MINSTOCK 3. Sales 25,
                    ' Max 4 and 10 days give exactly 10.
                    dMinStock = (nSales * txtMin.Value) / DivDays
                    dMaxStock = (nSales * txtMax.Value) / DivDays
                    dMinRol = (nSales * txtRMin.Value) / DivDays
                    dMedRol = (nSales * txtRMed.Value) / DivDays
                    dMaxRol = (nSales * txtRMax.Value) / DivDays

                    objDTRow("ITC_DESC") = dtblReorderResult.Rows(Count).Item("ITC_DESC").ToString()
                    objDTRow("MCC_DESC") = dtblReorderResult.Rows(Count).Item("MCC_DESC").ToString()
                    objDTRow("SALES") = dtblReorderResult.Rows(Count).Item("SALES").ToString()
                    objDTRow("IT_CODE") = dtblReorderResult.Rows(Count).Item("IT_CODE").ToString()
                    objDTRow("MINSTOCK") = Math.Ceiling(dMinStock)
                    objDTRow("MAXSTOCK") = Math.Ceiling(dMaxStock)
                    objDTRow("MINROL") = Math.Ceiling(dMinRol)
                    objDTRow("MEDROL") = Math.Ceiling(dMedRol)
                    objDTRow("MAXROL") = Math.Ceiling(dMaxRol)

                    objResultDT.Rows.Add(objDTRow)

                Next
                If objResultDT.Rows.Count > 0 Then
                    RptrReorderSettings.DataSource = objResultDT
                    RptrReorderSettings.DataBind()
                    ' Switches the client to the results view, which the edit-and-save step works
                    ' from.
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    Return True
                Else
                    Return "NoData"
                End If
            End If
            ' Reached only when GetReorderList returns Nothing. It gives "False", and the caller
            ' then shows "Unable to Process".
            Return False
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A hidden confirmation value of "0" ends the request without doing anything. The onclick set
    ''' in Page_Load runs SetConfirm() on the client before this postback.
    ''' </summary>
    Protected Sub btnSetRlevel_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSetRLevel.ServerClick
        If hidConfirm.Value = "0" Then
            Exit Sub
        End If
        Dim dtFromDate As Date
        Dim dtToDate As Date
        Dim DbResult As String
        ' The dates are parsed here only to build the header text after a successful run.
        _genFun.ConvertToDate(txtFromDate.Value, dtFromDate, "dd/MM/yyyy")
        _genFun.ConvertToDate(txtToDate.Value, dtToDate, "dd/MM/yyyy")

        DbResult = ProcessRLevel()
        ' ProcessRLevel returns its Boolean result as "True" or "False", its own "NoData", or a
        ' validation message, which is shown as the warning text in the last branch.
        If DbResult = "True" Then

            spHead.InnerText = "Reorder Level Updation from " + Format(dtFromDate, "dd-MMM-yyyy") + " To " + Format(dtToDate, "dd-MMM-yyyy")
            spMaxMin.InnerText = " [ Minimum : " + txtMin.Value + " ][ Maximum : " + txtMax.Value + " ]"
            spRMaxMin.InnerText = " [ Minimum : " + txtRMin.Value + " ][ Medium : " + txtRMed.Value + " ][ Maximum : " + txtRMax.Value + " ] "
        ElseIf DbResult = "NoData" Then
            _genFun.RunScript(Me, "ShowError('Warning','No Data Found')", False)
        ElseIf DbResult = "False" Then
            _genFun.RunScript(Me, "ShowError('Warning','Unable to Process')", False)
        Else
            _genFun.RunScript(Me, "ShowError('Warning','" + DbResult + "')", False)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the same settings object as Process, but instead of binding computed rows for
    ''' editing, it sends the list of item codes together with the page-level numbers to
    ''' InsertReorderSettingsForUpdate in one call.
    ''' </summary>
    Public Function ProcessRLevel() As String
        Dim objIndentBLL As New IndentBLL
        Dim objReorderSettingsDto As New ReorderSettingsDto
        Dim dtblReorderResult As New DataTable
        Dim ErrorString As String = ""
        Dim objDt As New DataTable
        Dim DbResult As Boolean = False
        Try
            ErrorString = Validate(ErrorString)
            If ErrorString <> "" Then
                Return ErrorString
            End If
            Dim hdnCode As HtmlInputHidden
            For count As Integer = 0 To RptrMedCategory.Items.Count - 1
                hdnCode = CType(RptrMedCategory.Items(count).FindControl("hdnMedCatCode"), HtmlInputHidden)
                objReorderSettingsDto.ReorderMedCat.Add(hdnCode.Value)
            Next
            objDt = objIndentBLL.GetMedicineCategory("", "Get")
            If Not IsNothing(objDt) Then
                If (objDt.Rows.Count > 0) Then
                    hdnProCount.Value = objDt.Rows.Count
                End If
            End If
            If objReorderSettingsDto.ReorderMedCat.Count = hdnProCount.Value Then
                objReorderSettingsDto.ReorderMedCat.Clear()
                objReorderSettingsDto.ReorderMedCat.Add("ALL")
            End If
            Dim dtFromDate As Date
            Dim dtToDate As Date
            _genFun.ConvertToDate(txtFromDate.Value, dtFromDate, "dd/MM/yyyy")
            _genFun.ConvertToDate(txtToDate.Value, dtToDate, "dd/MM/yyyy")
            objReorderSettingsDto.ReorderFromDate = dtFromDate
            objReorderSettingsDto.ReorderToDate = dtToDate
            objReorderSettingsDto.ReorderMin = txtMin.Value
            objReorderSettingsDto.ReorderMax = txtMax.Value
            objReorderSettingsDto.ReorderRMin = txtRMin.Value
            objReorderSettingsDto.ReorderRMed = txtRMed.Value
            objReorderSettingsDto.ReorderRMax = txtRMax.Value
            ' Computed in the same way as in Process, but not used further in this method.
            Dim DivDays As Integer = DateDiff("d", dtFromDate, dtToDate)
            If DivDays = 0 Then
                DivDays = 1
            End If
            Dim nSales As Integer = 0

            Dim objItemDT As New DataTable
            Dim objDTRow As DataRow

            objItemDT.Columns.Add("IT_CODE")

            ' Unlike Process, there is no check for Nothing here. If the call returns Nothing,
            ' reading Rows throws, and the Catch below returns False.
            dtblReorderResult = objIndentBLL.GetReorderListForUpdate(objReorderSettingsDto, Request("Module"))

            ' Copies only IT_CODE out of the result, first into a one-column table and then into
            ' one item DTO per code.
            For Count As Integer = 0 To dtblReorderResult.Rows.Count - 1
                objDTRow = objItemDT.NewRow

                objDTRow("IT_CODE") = dtblReorderResult.Rows(Count).Item("IT_CODE").ToString()
                objItemDT.Rows.Add(objDTRow)

            Next
            If objItemDT.Rows.Count > 0 Then
                For count As Integer = 0 To objItemDT.Rows.Count - 1
                    Dim objReorderSettingsItemDto As New ReorderSettingsItemDto
                    objReorderSettingsItemDto.ReorderItCode = objItemDT.Rows(count).Item("IT_CODE")
                    objReorderSettingsDto.ReordeItem.Add(objReorderSettingsItemDto)
                Next
                DbResult = objIndentBLL.InsertReorderSettingsForUpdate(objReorderSettingsDto, Request("Module"))
                If DbResult = True Then
                    _genFun.RunScript(Me, "ShowError('Info','Data Saved')", False)
                    ' A successful save empties the client inputs, both repeaters and the
                    ' select-all box.
                    Clear()
                Else
                    _genFun.RunScript(Me, "ShowError('Error','Unable to save')", False)
                End If
                ' The success or failure message is already sent by the script above. The caller fills
                ' the header only for True.
                Return DbResult

            Else
                Return "NoData"
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs Process and reports its outcome. "True" fills the header spans, with the dates shown as
    ''' dd-MMM-yyyy and the entered numbers echoed.
    ''' </summary>
    Protected Sub btnLoad_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoad.ServerClick

        Dim dtFromDate As Date
        Dim dtToDate As Date
        Dim DbResult As String
        _genFun.ConvertToDate(txtFromDate.Value, dtFromDate, "dd/MM/yyyy")
        _genFun.ConvertToDate(txtToDate.Value, dtToDate, "dd/MM/yyyy")
        DbResult = Process()
        If DbResult = "True" Then

            spHead.InnerText = "Reorder Level Updation from " + Format(dtFromDate, "dd-MMM-yyyy") + " To " + Format(dtToDate, "dd-MMM-yyyy")
            spMaxMin.InnerText = " [ Minimum : " + txtMin.Value + " ][ Maximum : " + txtMax.Value + " ]"
            spRMaxMin.InnerText = " [ Minimum : " + txtRMin.Value + " ][ Medium : " + txtRMed.Value + " ][ Maximum : " + txtRMax.Value + " ] "
        ElseIf DbResult = "NoData" Then
            _genFun.RunScript(Me, "ShowError('Warning','No Data Found')", False)
        ElseIf DbResult = "False" Then
            _genFun.RunScript(Me, "ShowError('Warning','Unable to Process')", False)
        Else
            _genFun.RunScript(Me, "ShowError('Warning','" + DbResult + "')", False)
        End If

    End Sub
    ''' <summary>
    ''' Drops the computed result rows and returns to the input view. The category list and the
    ''' entered values stay as they were.
    ''' </summary>
    Protected Sub BackButton_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles BackButton.ServerClick
        RptrReorderSettings.DataSource = Nothing
        RptrReorderSettings.DataBind()
        _genFun.RunScript(Me, "changeToPageLoadView();", True)

    End Sub

    Protected Sub CancelButton_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.ServerClick
        Clear()
    End Sub

    ''' <summary>
    ''' Handles both save buttons. It saves the values of the result rows as edited on the client,
    ''' not the page-level fields.
    ''' </summary>
    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click, btnSave.Click
        Dim objReorderSettingsDto As New ReorderSettingsDto
        Dim objIndentBLL As New IndentBLL
        Dim bDbResult As Boolean = False

        Try
            Dim itcode As String
            Dim Max As Double
            Dim Min As Double
            Dim Rmed As Double
            Dim Rmax As Double
            Dim Rmin As Double
            ' These locals share their names with the page's input controls and hide them inside
            ' this method. The row inputs are reached by FindControl with the same IDs.
            Dim txtMax As Double
            Dim txtMin As Double
            Dim txtRMed As Double
            Dim txtRMax As Double
            Dim txtRMin As Double
            ' Every row is checked before anything is saved. The first row that breaks a rule
            ' stops the whole save, focuses the field and keeps the results view.
            For count As Integer = 0 To RptrReorderSettings.Items.Count - 1
                Dim objReorderSettingsItemDto As New ReorderSettingsItemDto
                itcode = CType(RptrReorderSettings.Items(count).FindControl("hdnItCode"), HtmlInputHidden).Value
                ' Val reads the leading numeric part of the text, so an empty field gives 0 and
                ' "12abc" gives 12. Negative numbers are still possible and are caught below.
                Max = Val(CType(RptrReorderSettings.Items(count).FindControl("hdnMax"), HtmlInputHidden).Value)
                Min = Val(CType(RptrReorderSettings.Items(count).FindControl("hdnMin"), HtmlInputHidden).Value)
                Rmax = Val(CType(RptrReorderSettings.Items(count).FindControl("hdnRMax"), HtmlInputHidden).Value)
                Rmin = Val(CType(RptrReorderSettings.Items(count).FindControl("hdnRMin"), HtmlInputHidden).Value)
                Rmed = Val(CType(RptrReorderSettings.Items(count).FindControl("hdnRMed"), HtmlInputHidden).Value)

                txtMax = Val(CType(RptrReorderSettings.Items(count).FindControl("txtMax"), HtmlInputText).Value)
                txtMin = Val(CType(RptrReorderSettings.Items(count).FindControl("txtMin"), HtmlInputText).Value)
                txtRMax = Val(CType(RptrReorderSettings.Items(count).FindControl("txtRMax"), HtmlInputText).Value)
                txtRMin = Val(CType(RptrReorderSettings.Items(count).FindControl("txtRMin"), HtmlInputText).Value)
                txtRMed = Val(CType(RptrReorderSettings.Items(count).FindControl("txtRMed"), HtmlInputText).Value)


                ' The same ordering rules as Validate, applied per row on Doubles. Unlike
                ' Validate, there are no equality checks, so equal bounds or levels are accepted
                ' here.
                If txtMin < 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Minimum Quantity must be greater than zero');", False)
                    CType(RptrReorderSettings.Items(count).FindControl("txtMin"), HtmlInputText).Focus()
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    Exit Sub
                End If
                If txtMax < 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Maximum Quantity must be greater than zero');", False)
                    CType(RptrReorderSettings.Items(count).FindControl("txtMax"), HtmlInputText).Focus()
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    Exit Sub
                End If

                If txtRMin < 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Minimum Reorder Level must be greater than zero');", False)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMin"), HtmlInputText).Focus()
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    Exit Sub
                End If
                If txtRMax < 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Maximum Reorder Level must be greater than zero');", False)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMax"), HtmlInputText).Focus()
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    Exit Sub
                End If
                If txtRMed < 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Medium Reorder Level must be greater than zero');", False)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMed"), HtmlInputText).Focus()
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    Exit Sub
                End If

                If txtMin > txtMax Then
                    _genFun.RunScript(Me, "ShowError('Warning','Minimum Quantity cannot be greater than Maximum Quantity');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)

                    CType(RptrReorderSettings.Items(count).FindControl("txtMin"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtRMin > txtRMed Then
                    _genFun.RunScript(Me, "ShowError('Warning','Minimum Reorder Level cannot be greater than Medium Reorder Level');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMin"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtRMin > txtRMax Then
                    _genFun.RunScript(Me, "ShowError('Warning','Minimum Reorder Level cannot be greater than Maximum Reorder Level');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMin"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtRMed > txtRMax Then
                    _genFun.RunScript(Me, "ShowError('Warning','Medium Reorder Level cannot be greater than Maximum Reorder Level');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMed"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtRMed < txtRMin Then
                    _genFun.RunScript(Me, "ShowError('Warning','Medium Reorder Level cannot be Less than Minimum Reorder Level');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    ' Some rules also call setPageNation so the results table keeps its paging on
                    ' redisplay. Others call only ChagePageView.
                    _genFun.RunScript(Me, "setPageNation();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMed"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtMax < txtRMin Then
                    _genFun.RunScript(Me, "ShowError('Warning','Minimum Reorder Level Must be Less than Maximum Quantity');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    _genFun.RunScript(Me, "setPageNation();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtMax"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtMin > txtRMin Then
                    _genFun.RunScript(Me, "ShowError('Warning','Minimum Reorder Level Must be Greater than Minimum Quantity ');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtMin"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtMax < txtRMed Then
                    _genFun.RunScript(Me, "ShowError('Warning','Medium Reorder Level Must be Less than Maximum Quantity  ');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtMax"), HtmlInputText).Focus()
                    Exit Sub
                End If

                If txtMin > txtRMed Then
                    _genFun.RunScript(Me, "ShowError('Warning','Medium Reorder Level  Must be Greater than Minimum Quantity');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    _genFun.RunScript(Me, "setPageNation();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMin"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtMax < txtRMax Then
                    _genFun.RunScript(Me, "ShowError('Warning','Maximum Reorder Level Must be Less than  Maximum Quantity  ');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtMax"), HtmlInputText).Focus()
                    Exit Sub
                End If
                If txtMin > txtRMax Then
                    _genFun.RunScript(Me, "ShowError('Warning','Maximum Reorder Level Must be Greater than Minimum Quantity');", False)
                    _genFun.RunScript(Me, "ChagePageView();", True)
                    CType(RptrReorderSettings.Items(count).FindControl("txtRMim"), HtmlInputText).Focus()
                    Exit Sub
                End If

                objReorderSettingsItemDto.ReorderItCode = itcode
                objReorderSettingsItemDto.ReorderMax = txtMax
                objReorderSettingsItemDto.ReorderMin = txtMin
                objReorderSettingsItemDto.ReorderRMax = txtRMax
                objReorderSettingsItemDto.ReorderRMed = txtRMed
                objReorderSettingsItemDto.ReorderRMin = txtRMin

                ' A row that passes every check contributes only the edited values, together with
                ' its item code.
                objReorderSettingsDto.ReordeItem.Add(objReorderSettingsItemDto)

            Next

            ' Reached when the results repeater has no rows, for example when Save is clicked
            ' before Load.
            If objReorderSettingsDto.ReordeItem.Count <= 0 Then
                _genFun.RunScript(Me, "ShowError('Warning','Please enter any data ')", False)
                _genFun.RunScript(Me, "ChagePageView();", True)
                Exit Sub
            End If

            ' All rows go to InsertReorderSettings in one call. On success, Clear resets the page.
            ' On failure, the results view stays so the edits can be retried.
            bDbResult = objIndentBLL.InsertReorderSettings(objReorderSettingsDto, Request("Module"))
            If bDbResult = True Then
                _genFun.RunScript(Me, "ShowError('Info','Data Saved')", False)
                Clear()
            Else
                _genFun.RunScript(Me, "ShowError('Error','Unable to save')", False)
                _genFun.RunScript(Me, "ChagePageView();", True)
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Unable to save')", False)
            _genFun.RunScript(Me, "ChagePageView();", True)
        End Try

    End Sub
    Public Sub Save()
        Try

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    ''' <summary>
    ''' Resets the page. Client-side, it empties every input with the Clear class. Server-side, it
    ''' binds both repeaters to empty tables, leaving the category list with only its footer, and
    ''' unchecks the select-all box.
    ''' </summary>
    Public Sub Clear()
        _genFun.RunScript(Me, "$('.Clear').val('');", True)
        RptrReorderSettings.DataSource = New DataTable()
        RptrReorderSettings.DataBind()
        RptrMedCategory.DataSource = New DataTable()
        RptrMedCategory.DataBind()
        chkAll.Checked = False
    End Sub

End Class
