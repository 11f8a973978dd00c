Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class for the purchase return list. It lays out the page's controls under the
    ''' PharmacyStore master and renders the header script. Its base class supplies the control
    ''' fields and helpers such as TrimString. Implementing IRequiresSessionState gives the page
    ''' read-write session access, which the header render needs to read the StoreCounter value.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class pharmacystore_purchasereturnlistview_aspx
        Inherits Global.PharmacyStore_PurchaseReturnListView
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance of this page in the application domain. It is set to true after
        ''' the first constructor has loaded the resource text and the dependency list, so later
        ''' instances skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's resource text once per application domain. FrameworkInitialize points
        ''' each instance at it, and every resource slice written or wrapped in this class is read
        ''' from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the dependency paths built in the constructor. It is handed to
        ''' AddWrappedFileDependencies on every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the page's virtual path on every construction. The shared resource text and
        ''' dependency list are loaded only while __initialized is still false. The timeout is set
        ''' on each construction because it applies to the current request, not to the shared state.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/PurchaseReturnListView.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' An upper bound of 7 gives eight slots, indexes 0 to 7, one for each path below.
                ' Adding a path means raising this bound as well, or the extra assignment throws
                ' IndexOutOfRangeException.
                Dim dependencies(7) As String
                dependencies(0) = "~/PharmacyStore/PurchaseReturnListView.aspx"
                dependencies(1) = "~/PharmacyStore/PharmacyStore.master"
                dependencies(2) = "~/PharmacyStore/PharmacyStore.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/PharmacyStore/PurchaseReturnListView.aspx.vb"
                ' Converted once and kept in the shared field, so only the first instance pays for
                ' the conversion.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so this lets the request run for 30,000,000
            ' seconds before the server ends it. The setting is ignored while debug compilation is
            ' on.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based event wiring. Handlers such as Page_Load in the
        ''' code-behind run only if they are attached with Handles or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The Masterhead content gets no child controls. It is drawn by __RenderContent1 at
            ' render time, so the dates and the session value it writes are read fresh on each
            ' request.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the Masterhead markup by interleaving slices of the shared resource text with
        ''' live values. The slices used in this class sit back to back in that text: 0+94=94,
        ''' 94+44=138, 138+669=807, 807+558=1365, 1365+238=1603, 1603+37=1640, 1640+14=1654,
        ''' 1654+112=1766, 1766+51=1817. Changing any length shifts every later offset.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 0, 94, True)
            ' No culture is passed, so the current culture supplies the abbreviated month name.
            ' The output is a two-digit day, that month name and a four-digit year.
            __w.Write(DateTime.Today.ToString("dd MMM yyyy"))
            ' The text opens with "');", which closes a single-quoted script argument begun in the
            ' resource slice. The date above therefore lands inside that quoted string. The text
            ' then starts a jQuery call that puts the second date into txtSelectedDate.
            __w.Write("');" & vbCrLf & vbCrLf & "            $('#txtSelectedDate').val('")
            ' In a custom format the "/" is the culture's date separator, not a literal slash.
            ' Under a culture whose separator is "-" or ".", the box receives that character
            ' instead.
            __w.Write(DateTime.Today.ToString("dd/MM/yyyy"))
            Me.WriteUTF8ResourceString(__w, 94, 44, True)
            ' Written without encoding. When the session holds no StoreCounter, the writer
            ' receives Nothing and writes nothing between the two resource slices.
            __w.Write(Session("StoreCounter"))
            Me.WriteUTF8ResourceString(__w, 138, 669, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            ' Body of the progress template, shown by UpdateProgress1 while an asynchronous
            ' postback of UpdatePanel2 is pending.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div style=""top: 30px;"" class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim __ctrl As UpdateProgress = New UpdateProgress()
            ' Each builder stores the control it creates in the matching page field from the base
            ' class, which is how the code-behind reaches it by name.
            Me.UpdateProgress1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            __ctrl.ID = "UpdateProgress1"
            ' Must name the panel whose ID is set in __BuildControlUpdatePanel2, so that the
            ' waiting message follows that panel's postbacks. Renaming one of the two without the
            ' other breaks the link.
            __ctrl.AssociatedUpdatePanelID = "UpdatePanel2"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan1() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.Span1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            ' The From and To labels share this class and inline style. The style value keeps a
            ' line break and indentation inside the attribute text.
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                    padding-right: 25px;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("From"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFrmDate() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtFrmDate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' The first argument is the client id this box renders with inside the
            ' DoctorContentPlaceHolder content. If the control ID or the placeholder name changes,
            ' the calendar script points at an element that no longer exists. The second argument
            ' is the pattern passed to NewCal.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('DoctorContentPlaceHolder_txtFrmDate','ddmmyyyy')")
            ' Setting readonly to an empty value still makes the box read-only in the browser, so
            ' the date can only change through the calendar picker. The value is still posted with
            ' the form.
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
            __ctrl.ID = "txtFrmDate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan2() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.Span2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span2"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                    padding-right: 25px;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("To"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtToDate() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtToDate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' As with the From box, this id must equal the client id that txtToDate renders with
            ' under the DoctorContentPlaceHolder content.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('DoctorContentPlaceHolder_txtToDate','ddmmyyyy')")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
            __ctrl.ID = "txtToDate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnShow = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "btnShow"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ' Access key R matches the "[Alt+R]" in the button text. The two are kept in step only
            ' by hand.
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "R")
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click to view list")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px; margin-left: 6px; height: 26px;")
            ' Type button means a click does not submit the form by itself. Any search it starts
            ' comes from script or handlers attached to btnShow elsewhere.
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.Value = "Search [Alt+R]"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtItemSearch() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtItemSearch = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtItemSearch"
            ' The placeholder text shows only while the box is empty. It is not posted as a value.
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Search Item")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnItemcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnItemcode = __ctrl
            __ctrl.TemplateControl = Me
            ' Hidden field posted with the form. It starts with no value.
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnItemcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            ' The whole header template is one resource slice, 558 characters long from offset
            ' 807. The footer closes tbody and table, so this slice has to open them for the item
            ' rows to form one table.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(807, 558, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As DataBoundLiteralControl
            ' Three static strings and two bound strings are written alternately: static 0, bound
            ' 0, static 1, bound 1, static 2. The row and its first two cells open here. The
            ' second cell is left open for the hidden field that follows it.
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(2, vbCrLf & "                                            ")
            ' DataBinding fires once per row while the repeater binds, filling the two bound slots
            ' from that row's data.
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control6
            Return __ctrl
        End Function

        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' BindingContainer is the RepeaterItem for the current row, so this handler works only
            ' while the control stays inside the repeater's item template.
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' ItemIndex counts from 0, so the first row shows 1 and the second shows 2.
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
            ' Convert.ToString turns DBNull into an empty string, so a null PR_NO leaves the cell
            ' empty instead of throwing. The text is HTML-encoded before output.
            target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PR_NO"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            ' No page field receives this control, because the item template makes one per row.
            ' RepeaterItem is a naming container, so each copy renders a distinct client id.
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidpurslno"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control7
            Return __ctrl
        End Function

        Public Sub __DataBinding__control7(ByVal sender As Object, ByVal e As EventArgs)
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
            ' Stores the row's PRC_SLNO, the same value the edit icon carries in data-purslno.
            dataBindingExpressionBuilderTarget.Value = Convert.ToString(Container.DataItem("PRC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As DataBoundLiteralControl
            ' Twelve static and eleven bound strings alternate, starting with static 0 and ending
            ' with static 11. Static 0 closes the cell opened by __BuildControl__control6 around
            ' the hidden field. Several static strings end inside a quoted attribute, so the next
            ' bound value fills a title, style or data-purslno attribute rather than cell text.
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(12, 11)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td title='")
            __ctrl.SetStaticString(2, "' >" & vbCrLf & "                                          " & vbCrLf & "                                             ")
            __ctrl.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right; "" class=""roundIt"">" & vbCrLf & "                                            " & vbCrLf & "                                            ")
            __ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right; "" class=""roundIt"">" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"" class=""roundIt"">" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(8, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>&nbsp;</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            __ctrl.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                         <div class=""LGShadow Cancel Legend"" style='")
            __ctrl.SetStaticString(10, "'>" & vbCrLf & "                                                CN" & vbCrLf & "                                            </div>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td >" & vbCrLf & "                                            <img src=""../img/Edit.png"" style=""width: 18px; height: 18px; padding: 0px; margin-top: 1px;"" id=""btnEdit"" title=""Edit"" class=""NewButton EditButton btnEdit""" & vbCrLf & "                                                data-purslno='")
            __ctrl.SetStaticString(11, "' />" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control8
            Return __ctrl
        End Function

        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The date string goes into the first cell. CDate needs a date value here, so a DBNull
            ' PRD_DATE raises InvalidCastException during binding.
            target.SetDataBoundString(0, Convert.ToString(New GenFunction().GetDateString(CDate(Container.DataItem("PRD_DATE")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
            ' The encoded supplier name fills the single-quoted title attribute, so hovering over
            ' the cell shows the full name.
            target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("SUC_NAME"), CultureInfo.CurrentCulture)))
            ' The same supplier name appears again as the cell text. Calling ToString on DBNull
            ' gives an empty string, so a missing supplier leaves the cell blank.
            target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("SUC_NAME").ToString(), CultureInfo.CurrentCulture)))
            ' Only "R" shows Credit. For example, "C" or any other value shows Cash. IIf evaluates
            ' both branches, which here are plain constants.
            target.SetDataBoundString(3, Convert.ToString(IIf(Container.DataItem("PRC_TYPE") = "R", "Credit", "Cash"), CultureInfo.CurrentCulture))
            ' TrimString comes from the base class. Its result is HTML-encoded and becomes the
            ' bill number cell.
            target.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.TrimString(Container.DataItem("PRC_BILLNO")), CultureInfo.CurrentCulture)))
            ' The amount, tax and net values go unencoded into right-aligned roundIt cells.
            ' GetPurchaseReturnList computes netamount as prn_amount + prn_tax, so an amount of
            ' 100 with a tax of 12 gives 112. If either part is NULL, the SQL sum is NULL.
            target.SetDataBoundString(5, Convert.ToString(Me.TrimString(Container.DataItem("PRN_AMOUNT")), CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, Convert.ToString(Me.TrimString(Container.DataItem("PRN_TAX")), CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, Convert.ToString(Me.TrimString(Container.DataItem("NETAMOUNT")), CultureInfo.CurrentCulture))
            ' The user name, HTML-encoded, follows a blank spacer cell.
            target.SetDataBoundString(8, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("usc_name"), CultureInfo.CurrentCulture)))
            ' "Y" shows the CN badge as a block. Any other value hides it with display:none. Both
            ' styles keep the pointer cursor.
            target.SetDataBoundString(9, Convert.ToString(IIf(Container.DataItem("PRC_CANCEL") = "Y", "display:block;cursor: pointer", "display:none;cursor: pointer"), CultureInfo.CurrentCulture))
            ' PRC_SLNO is HTML-encoded before it goes into the edit icon's single-quoted
            ' data-purslno attribute.
            target.SetDataBoundString(10, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PRC_SLNO"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Control)
            ' Builds one row from three parts in this order: row start, hidden field, row end.
            ' Reordering them breaks the markup, because the first part leaves a cell open that
            ' the hidden field and the third part complete.
            Dim rowStart As DataBoundLiteralControl = Me.__BuildControl__control6()
            Dim slnoHidden As HtmlInputHidden
            Dim rowEnd As DataBoundLiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(rowStart)
            slnoHidden = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(slnoHidden)
            rowEnd = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(rowEnd)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            ' Footer template. It closes the tbody and table that the header opened.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </tbody></table>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptGRNList() As Repeater
            ' The Repeater creates its header and footer even when bound to no rows, so an empty
            ' result still renders an empty table.
            Dim __ctrl As Repeater = New Repeater()
            Me.rptGRNList = __ctrl
            __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
            __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            __ctrl.ID = "rptGRNList"
            __ctrl.Visible = True
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivRpt() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divRpt = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divRpt"
            ' Flex container around the repeater, filling the height of its parent.
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 100%;width:auto; box-sizing: border-box; display:flex;")
            Dim listRepeater As Repeater
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            listRepeater = Me.__BuildControlrptGRNList()
            __parser.AddParsedSubObject(listRepeater)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnInveDecimal() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnInveDecimal = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnInveDecimal"
            ' Starts empty and is posted back with the form. Any code that reads it must allow for
            ' the empty value until it is filled.
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnqtydecimal() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnqtydecimal = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnqtydecimal"
            ' Starts empty, like hdnInveDecimal, and is posted with the form.
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivCancelled() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divCancelled = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Canceled")
            __ctrl.ID = "divCancelled"
            Dim __parser As IParserAccessor = __ctrl
            ' The "0" is the cancelled count shown until this content is replaced.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradCancelled() As RadioButton
            Dim __ctrl As RadioButton = New RadioButton()
            Me.radCancelled = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' Both summary radios share the group "Summary", so checking one unchecks the other in
            ' the browser.
            __ctrl.GroupName = "Summary"
            __ctrl.ID = "radCancelled"
            ' Inline style hides the radio, so its checked state changes only through script or
            ' code.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivtotReq() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divtotReq = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Total")
            __ctrl.ID = "divtotReq"
            Dim __parser As IParserAccessor = __ctrl
            ' The "0" is the total count shown until this content is replaced.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradTotal() As RadioButton
            Dim __ctrl As RadioButton = New RadioButton()
            Me.radTotal = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summary"
            __ctrl.ID = "radTotal"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnTotTxt() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnTotTxt = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnTotTxt"
            ' Starts empty and is posted back with the form.
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim fromSpan As HtmlGenericControl
            Dim qtyDecimalHidden As HtmlInputHidden
            Dim cancelledDiv As HtmlGenericControl
            Dim cancelledRadio As RadioButton
            Dim totalDiv As HtmlGenericControl
            Dim totalRadio As RadioButton
            Dim totalTextHidden As HtmlInputHidden
            Dim fromDateText As HtmlInputText
            Dim toSpan As HtmlGenericControl
            Dim toDateText As HtmlInputText
            Dim showButton As HtmlInputButton
            Dim itemSearchText As HtmlInputText
            Dim itemCodeHidden As HtmlInputHidden
            Dim reportDiv As HtmlGenericControl
            Dim inveDecimalHidden As HtmlInputHidden
            Dim __parser As IParserAccessor = __ctrl
            ' The search bar is absolutely positioned with a negative top margin, lifting it above
            ' where it would otherwise flow.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""DivSerach"" style=""position: absolute;margin-left: 274px;margin-top: -37px;width: auto;"">" & vbCrLf & "                "))
            fromSpan = Me.__BuildControlSpan1()
            __parser.AddParsedSubObject(fromSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            fromDateText = Me.__BuildControltxtFrmDate()
            __parser.AddParsedSubObject(fromDateText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            toSpan = Me.__BuildControlSpan2()
            __parser.AddParsedSubObject(toSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            toDateText = Me.__BuildControltxtToDate()
            __parser.AddParsedSubObject(toDateText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            showButton = Me.__BuildControlbtnShow()
            __parser.AddParsedSubObject(showButton)
            ' The resource slices in this method continue the back-to-back chain that starts in
            ' __RenderContent1: 1365+238=1603, 1603+37=1640, 1640+14=1654, 1654+112=1766,
            ' 1766+51=1817.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1365, 238, True))
            itemSearchText = Me.__BuildControltxtItemSearch()
            __parser.AddParsedSubObject(itemSearchText)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1603, 37, True))
            itemCodeHidden = Me.__BuildControlhdnItemcode()
            __parser.AddParsedSubObject(itemCodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & "                        </h1>" & vbCrLf & vbCrLf & "                     " & vbCrLf & "                        " & vbCrLf & "                        "))
            reportDiv = Me.__BuildControldivRpt()
            __parser.AddParsedSubObject(reportDiv)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1640, 14, True))
            inveDecimalHidden = Me.__BuildControlhdnInveDecimal()
            __parser.AddParsedSubObject(inveDecimalHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             "))
            qtyDecimalHidden = Me.__BuildControlhdnqtydecimal()
            __parser.AddParsedSubObject(qtyDecimalHidden)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1654, 112, True))
            cancelledDiv = Me.__BuildControldivCancelled()
            __parser.AddParsedSubObject(cancelledDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Canceled'>" & vbCrLf & "                        Cancelled Returns</div>" & vbCrLf & "                    "))
            cancelledRadio = Me.__BuildControlradCancelled()
            __parser.AddParsedSubObject(cancelledRadio)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                " & vbCrLf & "                <div id=""DivTot"" class='SummaryMain'>" & vbCrLf & "                    "))
            totalDiv = Me.__BuildControldivtotReq()
            __parser.AddParsedSubObject(totalDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Total'>" & vbCrLf & "                        <b class='DocName'>Total Returns</b></div>" & vbCrLf & "                    "))
            totalRadio = Me.__BuildControlradTotal()
            __parser.AddParsedSubObject(totalRadio)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            totalTextHidden = Me.__BuildControlhdnTotTxt()
            __parser.AddParsedSubObject(totalTextHidden)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1766, 51, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim __ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel2 = __ctrl
            __ctrl.TemplateControl = Me
            ' Everything built in __BuildControl__control3 lives inside this panel. A partial
            ' postback therefore re-renders the search bar, the list and the counts together.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            __ctrl.ID = "UpdatePanel2"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim __parser As IParserAccessor = __ctrl
            ' Hidden by its inline style. Only client script can show it.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none;"">" & vbCrLf & "        Refreshing....</div>" & vbCrLf & "    "))
            progress = Me.__BuildControlUpdateProgress1()
            __parser.AddParsedSubObject(progress)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            panel = Me.__BuildControlUpdatePanel2()
            __parser.AddParsedSubObject(panel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_purchasereturnlistview_aspx)
            ' Empty title. The master page decides what the browser shows.
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/PharmacyStore/PharmacyStore.master"
            ' Event validation is off for this page, so posted event arguments are not checked
            ' against the values registered during render.
            __ctrl.EnableEventValidation = False
            ' The culture is set up before the content templates are added. The current culture is
            ' already in place when the dates in __RenderContent1 are formatted.
            Me.InitializeCulture()
            ' Both keys must match ContentPlaceHolder IDs in the master page.
            ' "DoctorContentPlaceHolder" is also the prefix hard-coded in the two calendar ids.
            Me.AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters. The resource pointer must be set before the tree is built,
            ' because the tree creates resource-based literals and the render writes resource
            ' slices.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation. Form, query string and cookie values are checked when
            ' first read, and markup-like input raises HttpRequestValidationException.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed integer, the same for every instance, that identifies this page type
            ' to the framework.
            Return 883830692
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes straight to the base page, which runs the full page life cycle for the
            ' request.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
