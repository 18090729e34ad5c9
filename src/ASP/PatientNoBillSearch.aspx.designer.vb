Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class billing_patientnobillsearch_aspx
        Inherits Global.Billing_PatientNoBillSearch

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Billing/PatientNoBillSearch.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/Billing/PatientNoBillSearch.aspx"
                dependencies(1) = "~/Billing/PatientNoBillSearch.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            __ctrl.Content = "text/html; charset=utf-8"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim __ctrl As New HtmlTitle()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Patient wise bill search"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim __ctrl As New HtmlHead("head")
            Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim headMeta As HtmlMeta = __BuildControl__control2()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(headMeta)
            Dim headTitle As HtmlTitle = __BuildControl__control3()
            __parser.AddParsedSubObject(headTitle)
            Dim styleLink As HtmlLink = __BuildControl__control4()
            __parser.AddParsedSubObject(styleLink)
            Dim recordLink As HtmlLink = __BuildControl__control5()
            __parser.AddParsedSubObject(recordLink)
            Dim jqueryUiLink As HtmlLink = __BuildControl__control6()
            __parser.AddParsedSubObject(jqueryUiLink)
            Dim paginationLink As HtmlLink = __BuildControl__control7()
            __parser.AddParsedSubObject(paginationLink)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
            Return __ctrl
        End Function

        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "    <script src=""../js/jquery.min.js"" type=""text/javascript""></script>" & vbCrLf & "    <script src=""../js/PopupJs.js"" type=""text/javascript""></script>" & vbCrLf & "    <script src=""../js/DateTimePicker.js"" type=""text/javascript""></script>" & vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        $(document).ready(function () {" & vbCrLf & "            $('body').on('click', '#BtnShow', '', function (e) {" & vbCrLf & "                var bmcslno = $(this).parent('tr').find('input[id*=hdfbmcslno]').val();" & vbCrLf & "                if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' == ""NS"") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?Cmodule=NS&Pt_No="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""NS"") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=NS&Pt_No="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' == ""LR"" || '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""LR"") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=LR&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' == ""RD"" || '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""RD"") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=RD&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""op"") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?from="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' + ""&mode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("mode")))
            __w.Write("' + ""&ptno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ptno")))
            __w.Write("' + ""&ptype="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ptype")))
            __w.Write("' + ""&OutletCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OutletCode")))
            __w.Write("' + ""&CounterCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CounterCode")))
            __w.Write("' + ""&visitslno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitslno")))
            __w.Write("' + ""&doccode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("doccode")))
            __w.Write("' + ""&docname="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("docname")))
            __w.Write("' + ""&visitdate="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitdate")))
            __w.Write("' + ""&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""CA"") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=CA&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""BL"") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=BL&bmcslno="" + bmcslno + ""&ShowRefund="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ShowRefund")))
            __w.Write("' + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("' + ""&B2BCustomer="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("B2BCustomer")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "            });" & vbCrLf & vbCrLf & "            $('body').on('click', '.btnClass', '', function (e) {" & vbCrLf & "                var bmcslno = $(this).parent('tr').find('input[id*=hdfbmcslno]').val();" & vbCrLf & "                if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' == ""NS"") {" & vbCrLf & "                    window.parent.$('#DivMainPage').show();" & vbCrLf & "                    window.parent.$('#DivMainPage').attr('src', ""../Billing/Billing.aspx?Cmodule=NS&Prod=R&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    window.parent.$('#divTreatmentprint').attr(""src"", """");" & vbCrLf & "                    window.parent.$('#divTreatmentprint').hide();" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""NS"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=NS&Prod=R&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' == ""LR"" || '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""LR"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=LR&Prod=R&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' == ""RD"" || '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""RD"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=RD&Prod=R&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""op"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?from="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' + ""&Prod=R&mode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("mode")))
            __w.Write("' + ""&ptno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ptno")))
            __w.Write("' + ""&ptype="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ptype")))
            __w.Write("' + ""&OutletCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OutletCode")))
            __w.Write("' + ""&CounterCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CounterCode")))
            __w.Write("' + ""&visitslno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitslno")))
            __w.Write("' + ""&doccode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("doccode")))
            __w.Write("' + ""&docname="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("docname")))
            __w.Write("' + ""&visitdate="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitdate")))
            __w.Write("' + ""&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""CA"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=CA&Prod=R&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?Prod=R&bmcslno="" + bmcslno + ""&DirectPrint="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectPrint")))
            __w.Write("');" & vbCrLf & "                    if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("' == ""NS"" || '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""NS"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' + ""&mode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("mode")))
            __w.Write("' + ""&ptno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + ""&ptype="" + 'NS' + ""&OutletCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OutletCode")))
            __w.Write("' + ""&CounterCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CounterCode")))
            __w.Write("' + ""&visitslno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitslno")))
            __w.Write("' + ""&doccode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("doccode")))
            __w.Write("' + ""&docname="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("docname")))
            __w.Write("' + ""&visitdate="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitdate")))
            __w.Write("');" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""RD"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=RD"");" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""op"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?from="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' + ""&mode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("mode")))
            __w.Write("' + ""&ptno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ptno")))
            __w.Write("' + ""&ptype="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("ptype")))
            __w.Write("' + ""&OutletCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OutletCode")))
            __w.Write("' + ""&CounterCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("CounterCode")))
            __w.Write("' + ""&visitslno="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitslno")))
            __w.Write("' + ""&doccode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("doccode")))
            __w.Write("' + ""&docname="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("docname")))
            __w.Write("' + ""&visitdate="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("visitdate")))
            __w.Write("');" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == ""CA"") {" & vbCrLf & "                    window.parent.$(""#CallingPageDiv"").attr('src', ""../Billing/Billing.aspx?module=CA"");" & vbCrLf & "                }" & vbCrLf & "                else if ('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("module")))
            __w.Write("' == """") {" & vbCrLf & "                        window.parent.$(""#CallingPageDiv"").attr('src', 'about:blank');" & vbCrLf & "                    }" & vbCrLf & "                }" & vbCrLf & "            });" & vbCrLf & vbCrLf & "        });" & vbCrLf & "    </script>" & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function pageLoad(sender, args) {" & vbCrLf & "            $(document).ready(function () {" & vbCrLf & "                $(""#txtFrom"").datepick({" & vbCrLf & "                    onSelect: customRange, showTrigger: '#calImg'" & vbCrLf & "                });" & vbCrLf & "                $(""#txtTo"").datepick({" & vbCrLf & "                    onSelect: customRange, showTrigger: '#calImg'" & vbCrLf & "                });" & vbCrLf & "            });" & vbCrLf & "            function customRange(dates) {" & vbCrLf & "                if (this.id == 'txtFrom') {" & vbCrLf & "                    $('#txtTo').datepick('option', 'minDate', dates || null);" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    $('#txtFrom').datepick('option', 'maxDate', dates || null);" & vbCrLf & "                }" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        $(document).ready(function () {" & vbCrLf & "            $('.AspDateTime').datepick();" & vbCrLf & "        });" & vbCrLf & vbCrLf & "    </script>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As New ScriptManager()
            ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim __ctrl As New UpdateProgress()
            divLoadMessage = __ctrl
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
            __ctrl.ID = "divLoadMessage"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidOpnKey() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hidOpnKey = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidOpnKey"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidMode() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hidMode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidMode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidModule() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hidModule = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidModule"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidDecimal() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hidDecimal = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidDecimal"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidHeight() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hidHeight = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidHeight"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidAmount() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hidAmount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidAmount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFrom() As TextBox
            Dim __ctrl As New TextBox()
            txtFrom = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtFrom"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 6.5%;")
            __ctrl.TabIndex = 1
            __ctrl.CssClass = "Mandatory"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTo() As TextBox
            Dim __ctrl As New TextBox()
            txtTo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtTo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 6.5%")
            __ctrl.TabIndex = 2
            __ctrl.CssClass = "Mandatory"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan3() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span3 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span3"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0.5%;" & vbCrLf & "                                                        padding-right: 1%;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Bill #"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBillno() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            txtBillno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtBillno"
            __ctrl.Name = "txtBillno"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%; margin-left: 0.5%;")
            __ctrl.MaxLength = 6
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan4() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span4 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span4"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0%;" & vbCrLf & "                                                        padding-right: 1%;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Patient ID"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientNo() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            txtPatientNo = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtPatientNo"
            __ctrl.Name = "txtPatientNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; margin-left: 0%;")
            __ctrl.MaxLength = 10
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan5() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span5 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span5"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 4px;" & vbCrLf & "                                                        padding-right: 0.5%;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Patient Name"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            txtPatientName = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtPatientName"
            __ctrl.Name = "txtPatientName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%;" & vbCrLf & "                                                        margin-left: 0.5%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan6() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span6 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span6"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0.5%;" & vbCrLf & "                                                        padding-right: 1%;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Bill Type"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "A"
            __ctrl.Text = "All"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "C"
            __ctrl.Text = "Cash"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "R"
            __ctrl.Text = "Credit"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "M"
            __ctrl.Text = "Complimentary"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "I"
            __ctrl.Text = "InPatient"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "O"
            __ctrl.Text = "OpCredit"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
            Dim allItem As ListItem = __BuildControl__control11()
            __ctrl.Add(allItem)
            Dim cashItem As ListItem = __BuildControl__control12()
            __ctrl.Add(cashItem)
            Dim creditItem As ListItem = __BuildControl__control13()
            __ctrl.Add(creditItem)
            Dim complimentaryItem As ListItem = __BuildControl__control14()
            __ctrl.Add(complimentaryItem)
            Dim inPatientItem As ListItem = __BuildControl__control15()
            __ctrl.Add(inPatientItem)
            Dim opCreditItem As ListItem = __BuildControl__control16()
            __ctrl.Add(opCreditItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlBill() As DropDownList
            Dim __ctrl As New DropDownList()
            ddlBill = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ddlBill"
            CType(__ctrl, IAttributeAccessor).SetAttribute("name", "ddlBill")
            CType(__ctrl, IAttributeAccessor).SetAttribute("size", "1")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 6%;")
            __BuildControl__control10(__ctrl.Items)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan1() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0.5%;" & vbCrLf & "                                                            padding-right: 1%;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Net Amount"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Text = "="
            __ctrl.Value = "="
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Text = ">"
            __ctrl.Value = ">"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Text = ">="
            __ctrl.Value = ">="
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Text = "<"
            __ctrl.Value = "<"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Text = "<="
            __ctrl.Value = "<="
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As ListItemCollection)
            Dim equalItem As ListItem = __BuildControl__control18()
            __ctrl.Add(equalItem)
            Dim greaterItem As ListItem = __BuildControl__control19()
            __ctrl.Add(greaterItem)
            Dim greaterOrEqualItem As ListItem = __BuildControl__control20()
            __ctrl.Add(greaterOrEqualItem)
            Dim lessItem As ListItem = __BuildControl__control21()
            __ctrl.Add(lessItem)
            Dim lessOrEqualItem As ListItem = __BuildControl__control22()
            __ctrl.Add(lessOrEqualItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlCriteria() As DropDownList
            Dim __ctrl As New DropDownList()
            ddlCriteria = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ddlCriteria"
            CType(__ctrl, IAttributeAccessor).SetAttribute("name", "ddlBill")
            CType(__ctrl, IAttributeAccessor).SetAttribute("size", "1")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width:4%")
            __BuildControl__control17(__ctrl.Items)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAmount() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            txtAmount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtAmount"
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return decimalnumbersOnly(this, event);")
            __ctrl.Name = "txtAmount"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 6%;")
            __ctrl.MaxLength = 10
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdgrowscount() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hdgrowscount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdgrowscount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnShow() As Button
            Dim __ctrl As New Button()
            BtnShow = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "BtnShow"
            __ctrl.CssClass = "NewButton"
            __ctrl.AccessKey = "R"
            __ctrl.Text = "Search [Alt+R]"
            __ctrl.ToolTip = "Show Date wise bill List"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: left; margin-left: 0%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As Button
            Dim __ctrl As New Button()
            btnClear = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnClear"
            __ctrl.CssClass = "NewButton"
            __ctrl.AccessKey = "C"
            __ctrl.Text = "Clear [Alt+C]"
            __ctrl.ToolTip = "Clear"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: left; margin-left: 0%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("No data found"))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                           ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                           ")
            AddHandler __ctrl.DataBinding, AddressOf __DataBind__control29
            Return __ctrl
        End Function

        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hidSlno"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control30
            Return __ctrl
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As Control)
            Dim serialLiteral As DataBoundLiteralControl = __BuildControl__control29()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(serialLiteral)
            Dim serialHidden As HtmlInputHidden = __BuildControl__control30()
            __parser.AddParsedSubObject(serialHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "THR"
            __ctrl.Width = New Unit(2.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "THR"
            __ctrl.Width = New Unit(2.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control28), Nothing)
            __ctrl.HeaderText = "Sl#"
            __BuildControl__control31(__ctrl.HeaderStyle)
            __BuildControl__control32(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "BMD_DATE"
            __ctrl.HeaderText = "Date"
            __BuildControl__control34(__ctrl.HeaderStyle)
            __BuildControl__control35(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "BM_NO"
            __ctrl.HeaderText = "Bill#"
            __BuildControl__control37(__ctrl.HeaderStyle)
            __BuildControl__control38(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                           ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                        ")
            AddHandler __ctrl.DataBinding, AddressOf __DataBind__control41
            Return __ctrl
        End Function

        Public Sub __DataBind__control41(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("BMC_IPOP") = "I", "IP", "OP"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As Control)
            Dim typeLiteral As DataBoundLiteralControl = __BuildControl__control41()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(typeLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control40), Nothing)
            __ctrl.HeaderText = "Type"
            __BuildControl__control42(__ctrl.HeaderStyle)
            __BuildControl__control43(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "PAYMENTTYPE"
            __ctrl.HeaderText = "Payment Type"
            __BuildControl__control45(__ctrl.HeaderStyle)
            __BuildControl__control46(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control48(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "PT_NO"
            __ctrl.HeaderText = "Patient ID"
            __BuildControl__control48(__ctrl.HeaderStyle)
            __BuildControl__control49(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SAC_ALIAS"
            __ctrl.CssClass = "spnPatientName"
            AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control52
            Return __ctrl
        End Function

        Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Me.Eval("PTC_NAME"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                           "))
            Dim aliasLabel As Label = __BuildControl__control52()
            __parser.AddParsedSubObject(aliasLabel)
            __parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control53(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control54(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control51), Nothing)
            __ctrl.HeaderText = "Patient Name"
            __BuildControl__control53(__ctrl.HeaderStyle)
            __BuildControl__control54(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                           ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                        ")
            AddHandler __ctrl.DataBinding, AddressOf __DataBind__control57
            Return __ctrl
        End Function

        Public Sub __DataBind__control57(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(IIf(hidDecimal.Value = 3, String.Format("{0:f3}", Container.DataItem("Total")), String.Format("{0:f2}", Container.DataItem("Total"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As Control)
            Dim amountLiteral As DataBoundLiteralControl = __BuildControl__control57()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(amountLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control58(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "THR"
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control59(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "THR"
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control56), Nothing)
            __ctrl.HeaderText = "Amount"
            __BuildControl__control58(__ctrl.HeaderStyle)
            __BuildControl__control59(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                           ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                           ")
            AddHandler __ctrl.DataBinding, AddressOf __DataBind__control62
            Return __ctrl
        End Function

        Public Sub __DataBind__control62(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("CancelStatus"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdfbmcslno"
            AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control63
            Return __ctrl
        End Function

        Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(Container.DataItem("BMC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control61(ByVal __ctrl As Control)
            Dim statusLiteral As DataBoundLiteralControl = __BuildControl__control62()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(statusLiteral)
            Dim billSerialHidden As HtmlInputHidden = __BuildControl__control63()
            __parser.AddParsedSubObject(billSerialHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control64(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control65(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control61), Nothing)
            __ctrl.HeaderText = "Status"
            __BuildControl__control64(__ctrl.HeaderStyle)
            __BuildControl__control65(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblUser"
            __ctrl.CssClass = "spnPatientName"
            AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control68
            Return __ctrl
        End Function

        Public Sub __DataBinding__control68(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("UserName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                           "))
            Dim userLabel As Label = __BuildControl__control68()
            __parser.AddParsedSubObject(userLabel)
            __parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control69(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control70(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control67), Nothing)
            __ctrl.HeaderText = "User"
            __BuildControl__control69(__ctrl.HeaderStyle)
            __BuildControl__control70(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control72(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <input type=""button"" id=""BtnReprint"" style=""cursor: pointer;"" value=""View Bill""" & vbCrLf & "                                            class=""btn btn-primary btn1 btnSmall"" />" & vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control73(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "ClsReproduceHead HiddenCol"
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control74(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "btnClass HiddenCol"
            __ctrl.Width = New Unit(10.0, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control75(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "HiddenCol"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control72), Nothing)
            __ctrl.HeaderText = "ReProduce"
            __BuildControl__control73(__ctrl.HeaderStyle)
            __BuildControl__control74(__ctrl.ItemStyle)
            __BuildControl__control75(__ctrl.FooterStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As TemplateField = __BuildControl__control27()
            __ctrl.Add(serialField)
            Dim dateField As BoundField = __BuildControl__control33()
            __ctrl.Add(dateField)
            Dim billNoField As BoundField = __BuildControl__control36()
            __ctrl.Add(billNoField)
            Dim typeField As TemplateField = __BuildControl__control39()
            __ctrl.Add(typeField)
            Dim paymentTypeField As BoundField = __BuildControl__control44()
            __ctrl.Add(paymentTypeField)
            Dim patientIdField As BoundField = __BuildControl__control47()
            __ctrl.Add(patientIdField)
            Dim patientNameField As TemplateField = __BuildControl__control50()
            __ctrl.Add(patientNameField)
            Dim amountField As TemplateField = __BuildControl__control55()
            __ctrl.Add(amountField)
            Dim statusField As TemplateField = __BuildControl__control60()
            __ctrl.Add(statusField)
            Dim userField As TemplateField = __BuildControl__control66()
            __ctrl.Add(userField)
            Dim reproduceField As TemplateField = __BuildControl__control71()
            __ctrl.Add(reproduceField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptBillSearch() As GridView
            Dim __ctrl As New GridView()
            rptBillSearch = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.EmptyDataTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control23))
            __ctrl.ID = "rptBillSearch"
            __ctrl.ClientIDMode = ClientIDMode.[Static]
            __ctrl.CssClass = "CommonTable dataTable"
            __ctrl.AllowSorting = True
            __ctrl.AutoGenerateColumns = False
            __ctrl.BorderStyle = BorderStyle.None
            __ctrl.CellPadding = 4
            __ctrl.AllowPaging = True
            __ctrl.ShowHeaderWhenEmpty = True
            __ctrl.GridLines = GridLines.None
            __ctrl.Width = New Unit(100.0, UnitType.Percentage)
            __ctrl.PageSize = 17
            __BuildControl__control24(__ctrl.PagerSettings)
            __BuildControl__control25(__ctrl.PagerStyle)
            __BuildControl__control26(__ctrl.Columns)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim openKeyHidden As HtmlInputHidden = __BuildControlhidOpnKey()
            __parser.AddParsedSubObject(openKeyHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim modeHidden As HtmlInputHidden = __BuildControlhidMode()
            __parser.AddParsedSubObject(modeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim moduleHidden As HtmlInputHidden = __BuildControlhidModule()
            __parser.AddParsedSubObject(moduleHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim decimalHidden As HtmlInputHidden = __BuildControlhidDecimal()
            __parser.AddParsedSubObject(decimalHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim heightHidden As HtmlInputHidden = __BuildControlhidHeight()
            __parser.AddParsedSubObject(heightHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim amountHidden As HtmlInputHidden = __BuildControlhidAmount()
            __parser.AddParsedSubObject(amountHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table id=""Table1"" cellpadding=""4"" cellspacing=""4"" style=""width: 100%;"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td width=""18%"">" & vbCrLf & "                        "))
            Dim fromBox As TextBox = __BuildControltxtFrom()
            __parser.AddParsedSubObject(fromBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    &nbsp&nbsp To" & vbCrLf & "                                                    "))
            Dim toBox As TextBox = __BuildControltxtTo()
            __parser.AddParsedSubObject(toBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim billNoCaption As HtmlGenericControl = __BuildControlSpan3()
            __parser.AddParsedSubObject(billNoCaption)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim billNoInput As HtmlInputText = __BuildControltxtBillno()
            __parser.AddParsedSubObject(billNoInput)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim patientNoCaption As HtmlGenericControl = __BuildControlSpan4()
            __parser.AddParsedSubObject(patientNoCaption)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim patientNoInput As HtmlInputText = __BuildControltxtPatientNo()
            __parser.AddParsedSubObject(patientNoInput)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim patientNameCaption As HtmlGenericControl = __BuildControlSpan5()
            __parser.AddParsedSubObject(patientNameCaption)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim patientNameInput As HtmlInputText = __BuildControltxtPatientName()
            __parser.AddParsedSubObject(patientNameInput)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim billTypeCaption As HtmlGenericControl = __BuildControlSpan6()
            __parser.AddParsedSubObject(billTypeCaption)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim billTypeList As DropDownList = __BuildControlddlBill()
            __parser.AddParsedSubObject(billTypeList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim netAmountCaption As HtmlGenericControl = __BuildControlSpan1()
            __parser.AddParsedSubObject(netAmountCaption)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim criteriaList As DropDownList = __BuildControlddlCriteria()
            __parser.AddParsedSubObject(criteriaList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim amountInput As HtmlInputText = __BuildControltxtAmount()
            __parser.AddParsedSubObject(amountInput)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim rowsCountHidden As HtmlInputHidden = __BuildControlhdgrowscount()
            __parser.AddParsedSubObject(rowsCountHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim showButton As Button = __BuildControlBtnShow()
            __parser.AddParsedSubObject(showButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim clearButton As Button = __BuildControlbtnClear()
            __parser.AddParsedSubObject(clearButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim searchGrid As GridView = __BuildControlrptBillSearch()
            __parser.AddParsedSubObject(searchGrid)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td style=""display: none;"">" & vbCrLf & "                        <input type=""button"" id=""BtnExit"" class=""btn btn-primary btn1"" value=""Exit""" & vbCrLf & "                            title=""Exit"" style=""float: right;"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            UpdatePanel1 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            __ctrl.ID = "UpdatePanel1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As New HtmlForm()
            form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManagerCtrl As ScriptManager = __BuildControlScriptManager1()
            __parser.AddParsedSubObject(scriptManagerCtrl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim progressCtrl As UpdateProgress = __BuildControldivLoadMessage()
            __parser.AddParsedSubObject(progressCtrl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim panelCtrl As UpdatePanel = __BuildControlUpdatePanel1()
            __parser.AddParsedSubObject(panelCtrl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As billing_patientnobillsearch_aspx)
            Me.InitializeCulture()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim headCtrl As HtmlHead = __BuildControlHead1()
            __parser.AddParsedSubObject(headCtrl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim formCtrl As HtmlForm = __BuildControlform1()
            __parser.AddParsedSubObject(formCtrl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 136597763
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
