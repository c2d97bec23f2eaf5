Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_emrfutureprocedurerequestslist_aspx
        Inherits Global.EMR_EMRFutureProcedureRequestsList

        ''' <summary>
        ''' Set by the first constructor call, so the resource read and dependency wrapping below
        ''' run once per application domain instead of once per request. It is shared by every
        ''' instance of the page.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the page's shared string resource. FrameworkInitialize points each instance at it,
        ''' so CreateResourceBasedLiteralControl can cut static markup out of it by offset and
        ''' length.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped list of the markup and code-behind paths. It is attached to every instance in
        ''' FrameworkInitialize, which ties the page to changes in those two files.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the virtual path on each instance. It fills the shared fields on first use only,
        ''' then sets the script timeout on this request's server object.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/EMRFutureProcedureRequestsList.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' New String(1) declares an upper bound of 1, so the array has exactly two slots,
                ' one for each path below.
                Dim dependencies() As String = New String(1) {}
                dependencies(0) = "~/EMR/EMRFutureProcedureRequestsList.aspx"
                dependencies(1) = "~/EMR/EMRFutureProcedureRequestsList.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, outside the once-only block, so each request gets this
            ' timeout no matter which instance filled the shared state.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of page event handlers by method name. Any
        ''' page handlers must therefore be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Creates the page's ScriptManager, which the form adds ahead of the UpdateProgress and
        ''' UpdatePanel that depend on it. Storing it in the inherited field lets the code-behind
        ''' reach it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
            Dim ctrl As System.Web.UI.ScriptManager = New System.Web.UI.ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the UpdateProgress template with a fixed status box. The framework calls this each
        ''' time the template is instantiated, and each call adds a new literal to the container it
        ''' is given.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 28px"">" & vbCrLf & "                    Processing.. Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Progress indicator for the page's async postbacks. Its content comes from the template
        ''' method above, wired through a delegate instead of being built here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControldivLoadMessage() As System.Web.UI.UpdateProgress
            Dim ctrl As System.Web.UI.UpdateProgress = New System.Web.UI.UpdateProgress()
            Me.divLoadMessage = ctrl
            ctrl.ProgressTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the start-date box. Name and ID are both set so the posted field name matches the
        ''' id. The readonly attribute stops typing in the browser, and the DD/MM/YYYY placeholder
        ''' shows the expected format.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControltxtDateFrom() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
            Me.txtDateFrom = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtDateFrom"
            ctrl.ID = "txtDateFrom"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px; margin-left: 2px;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Same shape as the start-date box, for the end of the range. The two are separate fields
        ''' that the code-behind reads independently.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControltxtDateTo() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
            Me.txtDateTo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtDateTo"
            ctrl.ID = "txtDateTo"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px; margin-left: 2px;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Search submits the form, and accesskey "r" matches the "[Alt+R]" label. The async
        ''' trigger keyed on its ID and ServerClick makes a click refresh the update panel instead
        ''' of the whole page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnSearch() As System.Web.UI.HtmlControls.HtmlInputSubmit
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputSubmit = New System.Web.UI.HtmlControls.HtmlInputSubmit()
            Me.btnSearch = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "submit")
            ctrl.ID = "btnSearch"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "font-size: 12px; margin-bottom: 10px;")
            ctrl.Value = "Search [Alt+R]"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "r")
            Return ctrl
        End Function

        ''' <summary>
        ''' Type "button" means a click does not submit the form by itself. The postback comes
        ''' through its ServerClick event, registered as an async trigger just like Search.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnClear() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputButton = New System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnClear = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnClear"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 85px; margin-left: 5px; font-size: 12px;")
            ctrl.Value = "Clear [Alt+C]"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "c")
            Return ctrl
        End Function

        ''' <summary>
        ''' Repeater header, made from a single slice of the shared resource: offset 0, length 1722,
        ''' emitted as literal text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1722, True))
        End Sub

        ''' <summary>
        ''' Row literal holding 9 static strings and 8 bound slots, which render interleaved: static
        ''' 0, bound 0, static 1, and so on, ending with static 8 closing the row. The counts passed
        ''' to the constructor must match the indexes set below and in the binding handler.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control6() As System.Web.UI.DataBoundLiteralControl
            Dim ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(9, 8)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    <tr class=""ClassPIdImmuno"">" & vbCrLf & "                                        <td style=""width: 2%; text-align: center"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align: left"">" & vbCrLf & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, vbCrLf & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 15%; text-align: left"">" & vbCrLf & vbCrLf & "                                            ")
            ctrl.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                     " & vbCrLf & "                                        <td style=""text-align: left; width: 25%;"">" & vbCrLf & vbCrLf & "                                            ")
            ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""text-align: left; width: 6%;"">" & vbCrLf & vbCrLf & "                                            ")
            ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""text-align: left; width: 5%;"">" & vbCrLf & vbCrLf & "                                             ")
            ctrl.SetStaticString(6, vbCrLf & "                                           " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 11%;"">" & vbCrLf & vbCrLf & "                                            ")
            ctrl.SetStaticString(7, vbCrLf & vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""width: 11%;"">" & vbCrLf & vbCrLf & "                                            ")
            ctrl.SetStaticString(8, vbCrLf & vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                     " & vbCrLf & "                                    </tr>" & vbCrLf & vbCrLf & "                                ")
            ' DataBinding is raised for each repeater item, so this handler fills the 8 slots once
            ' per row.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control6
            Return ctrl
        End Function

        ''' <summary>
        ''' Reads the current RepeaterItem and writes one formatted value into each cell slot.
        ''' DataItem is indexed by column name, so every named column must exist in the bound source
        ''' or the lookup fails.
        ''' </summary>
        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' ItemIndex is zero-based, so the first row shows 1 and the second shows 2.
            target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("PT_NO"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("PTC_PTNAME"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("PRODESC"), System.Globalization.CultureInfo.CurrentCulture))
            ' Any priority other than "L" prints "High", so a row holding "M" would also show
            ' High.
            target.SetDataBoundString(4, System.Convert.ToString(IIf(Container.DataItem("FIC_PRIORITY") = "L", "Low", "High"), System.Globalization.CultureInfo.CurrentCulture))
            ' A date equal to the exact string "01/01/8000 23:59:59" renders blank; any other date
            ' renders as dd/MM/yyyy, so 5 March 2024 gives 05/03/2024. IIf evaluates both branches
            ' before choosing, so Format runs even when the blank result is picked.
            target.SetDataBoundString(5, System.Convert.ToString(IIf(Container.DataItem("VSD_DATE") = "01/01/8000 23:59:59", "", Format(Container.DataItem("VSD_DATE"), "dd/MM/yyyy")), System.Globalization.CultureInfo.CurrentCulture))
            ' The requested date includes the time in 12-hour form with the current culture's
            ' AM/PM designator. For example, 14:07:09 on 5 March 2024 gives 05/03/2024 02:07:09
            ' PM.
            target.SetDataBoundString(6, System.Convert.ToString(IIf(Container.DataItem("REQUESTED_DATE") = "01/01/8000 23:59:59", "", Format(Container.DataItem("REQUESTED_DATE"), "dd/MM/yyyy hh:mm:ss tt")), System.Globalization.CultureInfo.CurrentCulture))
            ' The future date follows the same blank-or-date rule as the visit date, with no time
            ' part.
            target.SetDataBoundString(7, System.Convert.ToString(IIf(Container.DataItem("FUTURE_DATE") = "01/01/8000 23:59:59", "", Format(Container.DataItem("FUTURE_DATE"), "dd/MM/yyyy")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Item template builder. It builds a fresh data-bound literal for each item, so every row
        ''' gets its own slots.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control6()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' The footer closes the table body and table that the header resource slice opens, so
        ''' header and footer must stay paired.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </tbody> </table>" & vbCrLf & "                                "))
        End Sub

        ''' <summary>
        ''' Wires the header, item and footer templates as delegates, which the repeater
        ''' instantiates when data is bound. The code-behind refers to it through the
        ''' RptrFutureProLog field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRptrFutureProLog() As System.Web.UI.WebControls.Repeater
            Dim ctrl As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
            Me.RptrFutureProLog = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
            ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
            ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
            ctrl.ID = "RptrFutureProLog"
            Return ctrl
        End Function

        ''' <summary>
        ''' Plain div exposed as a server control, so the code-behind can set its content or
        ''' visibility alongside the repeater.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDivFutureProLogMsg() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.DivFutureProLogMsg = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivFutureProLogMsg"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the update panel's content in render order: filter inputs, buttons, the repeater,
        ''' then the message div. Its resource slices continue where the header's ended, with no
        ''' gaps: 0+1722 is 1722, 1722+931 is 2653, and 2653+300 is 2953, where the page's leading
        ''' slice starts.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
            Dim dateFromControl As System.Web.UI.HtmlControls.HtmlInputText
            Dim dateToControl As System.Web.UI.HtmlControls.HtmlInputText
            Dim searchControl As System.Web.UI.HtmlControls.HtmlInputSubmit
            Dim clearControl As System.Web.UI.HtmlControls.HtmlInputButton
            Dim repeaterControl As System.Web.UI.WebControls.Repeater
            Dim messageControl As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1722, 931, True))
            dateFromControl = Me.__BuildControltxtDateFrom()
            parser.AddParsedSubObject(dateFromControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td nowrap=""nowrap"" style=""width: 10%"">To"))
            dateToControl = Me.__BuildControltxtDateTo()
            parser.AddParsedSubObject(dateToControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & vbCrLf & "                                <td rowspan=""3"" style=""padding-top: 15px;"">" & vbCrLf & "                                    "))
            searchControl = Me.__BuildControlbtnSearch()
            parser.AddParsedSubObject(searchControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
            clearControl = Me.__BuildControlbtnClear()
            parser.AddParsedSubObject(clearControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2653, 300, True))
            repeaterControl = Me.__BuildControlRptrFutureProLog()
            parser.AddParsedSubObject(repeaterControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            "))
            messageControl = Me.__BuildControlDivFutureProLogMsg()
            parser.AddParsedSubObject(messageControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Both triggers name controls by an ID string and an event name. Renaming btnSearch or
        ''' btnClear without updating these strings would break the lookup when the panel registers
        ''' its triggers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control9() As System.Web.UI.AsyncPostBackTrigger
            Dim trigger As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
            trigger.ControlID = "btnSearch"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control10() As System.Web.UI.AsyncPostBackTrigger
            Dim trigger As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
            trigger.ControlID = "btnClear"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        ''' <summary>
        ''' Adds both triggers to the panel's collection, search first, then clear.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.UpdatePanelTriggerCollection)
            Dim searchTrigger As System.Web.UI.AsyncPostBackTrigger = Me.__BuildControl__control9()
            __ctrl.Add(searchTrigger)
            Dim clearTrigger As System.Web.UI.AsyncPostBackTrigger = Me.__BuildControl__control10()
            __ctrl.Add(clearTrigger)
        End Sub

        ''' <summary>
        ''' Update panel wrapping the search area. Its content is built later from the template
        ''' method, while its triggers are added immediately into its collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
            Dim ctrl As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            ctrl.ID = "UpdatePanel1"
            Me.__BuildControl__control8(ctrl.Triggers)
            Return ctrl
        End Function

        ''' <summary>
        ''' The form holds the ScriptManager first, then the progress indicator and the panel. This
        ''' order matters because UpdatePanel and UpdateProgress look up the ScriptManager on the
        ''' page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim ctrl As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManagerControl As System.Web.UI.ScriptManager
            Dim progressControl As System.Web.UI.UpdateProgress
            Dim panelControl As System.Web.UI.UpdatePanel
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        "))
            scriptManagerControl = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            progressControl = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(progressControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            panelControl = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panelControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the whole page. InitializeCulture runs before any control is added. Then come the
        ''' leading resource slice (offset 2953, length 5201, ending at 8154), the form, and the
        ''' closing body and html tags.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_emrfutureprocedurerequestslist_aspx)
            Me.InitializeCulture()
            Dim formControl As System.Web.UI.HtmlControls.HtmlForm
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2953, 5201, True))
            formControl = Me.__BuildControlform1()
            parser.AddParsedSubObject(formControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The resource pointer must be set before the tree is built, because every resource-based
        ''' literal reads from it. Dependencies are attached afterwards, and ValidateInput marks the
        ''' request collections to be checked when they are first read.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value, identical for every instance of this page type.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2125980582
        End Function

        ''' <summary>
        ''' Passes the request straight to the base page's processing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
