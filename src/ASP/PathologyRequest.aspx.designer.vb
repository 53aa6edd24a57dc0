Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class ns_pathologyrequest_aspx
        Inherits Global.NS_PathologyRequest

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/NS/PathologyRequest.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/NS/PathologyRequest.aspx"
                dependencies(1) = "~/NS/PathologyRequest.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim ctrl As HtmlMeta = New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            ctrl.Content = "text/html; charset=utf-8"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Pathology Request"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/LaundryStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim meta As HtmlMeta = Me.__BuildControl__control3()
            Dim pageTitle As HtmlTitle
            Dim link1, link2, link3, link4, link5, link6, link7 As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(meta)
            pageTitle = Me.__BuildControl__control4()
            parser.AddParsedSubObject(pageTitle)
            link1 = Me.__BuildControl__control5()
            parser.AddParsedSubObject(link1)
            link2 = Me.__BuildControl__control6()
            parser.AddParsedSubObject(link2)
            link3 = Me.__BuildControl__control7()
            parser.AddParsedSubObject(link3)
            link4 = Me.__BuildControl__control8()
            parser.AddParsedSubObject(link4)
            link5 = Me.__BuildControl__control9()
            parser.AddParsedSubObject(link5)
            link6 = Me.__BuildControl__control10()
            parser.AddParsedSubObject(link6)
            link7 = Me.__BuildControl__control11()
            parser.AddParsedSubObject(link7)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
            Return ctrl
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 349, True)
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    <script src=""../jqueryui/js/jquery-DT-pagination.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(6).RenderControl(__w)
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "    <script src=""../jqueryui/js/jquery.datetimepicker.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(8).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 349, 4194, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("CallFrom")))
            Me.WriteUTF8ResourceString(__w, 4543, 671, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("CallFrom")))
            Me.WriteUTF8ResourceString(__w, 5214, 1354, True)
            __w.Write(System.DateTime.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 6568, 2264, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivRightCloseButton() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivRightCloseButton = ctrl
            ctrl.ID = "DivRightCloseButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15px; height: 22px; border-bottom-color: White; border-bottom-width: 1px; background-color: rgb(211, 71, 27); margin-right: 15px; margin-top: -33px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <img src=""../Img/whiteclose.png"" id=""btnDialogClose"" style=""margin-left: -3px;"" title=""Close"" />" & vbCrLf & "            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class=""divNormalMessage"">" & vbCrLf & "                            Processing.. Please Wait..." & vbCrLf & "                        </div>" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            Me.divLoadMessage = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_pId() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_pId = ctrl
            ctrl.ID = "divLbl_pId"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_IpNo() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_IpNo = ctrl
            ctrl.ID = "divLbl_IpNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_NursingStation() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_NursingStation = ctrl
            ctrl.ID = "divLbl_NursingStation"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPatinetInfoLeftContainer() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.PatinetInfoLeftContainer = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_lft")
            ctrl.ID = "PatinetInfoLeftContainer"
            Dim patientId, ipNo, nursingStation As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                Patient ID" & vbCrLf & "                            </div>" & vbCrLf & "                            "))
            patientId = Me.__BuildControldivLbl_pId()
            parser.AddParsedSubObject(patientId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""Clear"">" & vbCrLf & "                            </div>" & vbCrLf & "                            <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                Ip No." & vbCrLf & "                            </div>" & vbCrLf & "                            "))
            ipNo = Me.__BuildControldivLbl_IpNo()
            parser.AddParsedSubObject(ipNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8832, 263, True))
            nursingStation = Me.__BuildControldivLbl_NursingStation()
            parser.AddParsedSubObject(nursingStation)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""Clear"">" & vbCrLf & "                            </div>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_PatientName() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_PatientName = ctrl
            ctrl.ID = "divLbl_PatientName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_AdmitDate() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_AdmitDate = ctrl
            ctrl.ID = "divLbl_AdmitDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_RoomType() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_RoomType = ctrl
            ctrl.ID = "divLbl_RoomType"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 19%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv_Room() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.Div_Room = ctrl
            ctrl.ID = "Div_Room"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 22%; padding-left: 0px; padding-right: 0px")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_BedNo() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_BedNo = ctrl
            ctrl.ID = "divLbl_BedNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPatinetInfoRightContainer() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.PatinetInfoRightContainer = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_rht")
            ctrl.ID = "PatinetInfoRightContainer"
            Dim patientName, admitDate, roomType, room, bedNo As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                Patient Name" & vbCrLf & "                            </div>" & vbCrLf & "                            "))
            patientName = Me.__BuildControldivLbl_PatientName()
            parser.AddParsedSubObject(patientName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9095, 262, True))
            admitDate = Me.__BuildControldivLbl_AdmitDate()
            parser.AddParsedSubObject(admitDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9357, 257, True))
            roomType = Me.__BuildControldivLbl_RoomType()
            parser.AddParsedSubObject(roomType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""bedshift_popup_txt1"" style=""width: 8.7%;"">" & vbCrLf & "                                Room" & vbCrLf & "                            </div>" & vbCrLf & "                            "))
            room = Me.__BuildControlDiv_Room()
            parser.AddParsedSubObject(room)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""Clear"">" & vbCrLf & "                            </div>" & vbCrLf & "                            <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                Bed" & vbCrLf & "                            </div>" & vbCrLf & "                            "))
            bedNo = Me.__BuildControldivLbl_BedNo()
            parser.AddParsedSubObject(bedNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""Clear"">" & vbCrLf & "                            </div>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim leftContainer, rightContainer As HtmlGenericControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                        "))
            leftContainer = Me.__BuildControlPatinetInfoLeftContainer()
            parser.AddParsedSubObject(leftContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            rightContainer = Me.__BuildControlPatinetInfoRightContainer()
            parser.AddParsedSubObject(rightContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
            ctrl.ID = "UpdatePanel1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtHCF() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtHCF = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtHCF"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 695px; height: 33px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRF() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtRF = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtRF"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 695px; height: 33px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "1990")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtELSF() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtELSF = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtELSF"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 695px; height: 33px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "990")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCD() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtCD = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtCD"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 695px; height: 33px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDate() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 695px; height: 33px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "190")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS1() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS1"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS2() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS2"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS3() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS3"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS4() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS4"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS5() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS5"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS6() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS6 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS6"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS7() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS7 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS7"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS8() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS8 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS8"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTS9() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTS9 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTS9"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "45")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtComents() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtComents = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtComents"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 695px; height: 33px;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim hcf, ts4, ts5, ts6, ts7, ts8, ts9, coments, rf, elsf, cd As HtmlTextArea
            Dim operationDate As HtmlInputText
            Dim ts, ts1, ts2, ts3 As HtmlTextArea
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9614, 448, True))
            hcf = Me.__BuildControltxtHCF()
            parser.AddParsedSubObject(hcf)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10062, 316, True))
            rf = Me.__BuildControltxtRF()
            parser.AddParsedSubObject(rf)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10378, 335, True))
            elsf = Me.__BuildControltxtELSF()
            parser.AddParsedSubObject(elsf)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10713, 384, True))
            cd = Me.__BuildControltxtCD()
            parser.AddParsedSubObject(cd)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11097, 349, True))
            operationDate = Me.__BuildControltxtDate()
            parser.AddParsedSubObject(operationDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11446, 311, True))
            ts = Me.__BuildControltxtTS()
            parser.AddParsedSubObject(ts)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11757, 731, True))
            ts1 = Me.__BuildControltxtTS1()
            parser.AddParsedSubObject(ts1)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12488, 340, True))
            ts2 = Me.__BuildControltxtTS2()
            parser.AddParsedSubObject(ts2)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12828, 340, True))
            ts3 = Me.__BuildControltxtTS3()
            parser.AddParsedSubObject(ts3)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13168, 441, True))
            ts4 = Me.__BuildControltxtTS4()
            parser.AddParsedSubObject(ts4)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13609, 340, True))
            ts5 = Me.__BuildControltxtTS5()
            parser.AddParsedSubObject(ts5)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13949, 340, True))
            ts6 = Me.__BuildControltxtTS6()
            parser.AddParsedSubObject(ts6)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14289, 441, True))
            ts7 = Me.__BuildControltxtTS7()
            parser.AddParsedSubObject(ts7)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14730, 340, True))
            ts8 = Me.__BuildControltxtTS8()
            parser.AddParsedSubObject(ts8)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15070, 340, True))
            ts9 = Me.__BuildControltxtTS9()
            parser.AddParsedSubObject(ts9)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15410, 513, True))
            coments = Me.__BuildControltxtComents()
            parser.AddParsedSubObject(coments)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel2() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.updatepanel2 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
            ctrl.ID = "updatepanel2"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnChanged() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnChanged = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnChanged"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBtnNew() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.BtnNew = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "BtnNew"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "New"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 82px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "New Chart Issue")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Save"
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "s")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 82px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Save Histopathology Request")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelete() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnDelete = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnDelete"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Delete"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Delete Chart Issue")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 82px;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.Value = "Find"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 82px;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnadvsav() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnadvsav = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnadvsav"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.Value = "button"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnViewPrevious() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnViewPrevious = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnViewPrevious"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.Value = "button"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnPathcode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnPathcode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPathcode"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidPageMode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidPageMode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPageMode"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidPtno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidPtno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPtno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidIpno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidIpno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidIpno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidSlno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidSlno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSlno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim changed, ptno, ipno, slno As HtmlInputHidden
            Dim newButton, saveButton, deleteButton, searchButton, advSaveButton, viewPreviousButton As HtmlInputButton
            Dim pathCode, pageMode As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""divFooterTools"" class=""LGBorder LGShadow"" style=""position: fixed; bottom: -4px; left: 0px; background-color: rgb(180, 180, 180); width: 100%; padding: 10px; text-align: center;"">" & vbCrLf & "                    "))
            changed = Me.__BuildControlhdnChanged()
            parser.AddParsedSubObject(changed)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            newButton = Me.__BuildControlBtnNew()
            parser.AddParsedSubObject(newButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            saveButton = Me.__BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    "))
            deleteButton = Me.__BuildControlbtnDelete()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            searchButton = Me.__BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <button id=""CloseButton"" class=""NewButton"" accesskey=""c"" style=""font-weight: bold; margin-right: 94px; width: 82px;"" title=""Close"">" & vbCrLf & "                        Close</button>" & vbCrLf & "                    "))
            advSaveButton = Me.__BuildControlbtnadvsav()
            parser.AddParsedSubObject(advSaveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            viewPreviousButton = Me.__BuildControlbtnViewPrevious()
            parser.AddParsedSubObject(viewPreviousButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                "))
            pathCode = Me.__BuildControlhdnPathcode()
            parser.AddParsedSubObject(pathCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            pageMode = Me.__BuildControlhidPageMode()
            parser.AddParsedSubObject(pageMode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            ptno = Me.__BuildControlhidPtno()
            parser.AddParsedSubObject(ptno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            ipno = Me.__BuildControlhidIpno()
            parser.AddParsedSubObject(ipno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            slno = Me.__BuildControlhidSlno()
            parser.AddParsedSubObject(slno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanelButtons() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.updatepanelButtons = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
            ctrl.ID = "updatepanelButtons"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnclose() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            Me.btnclose = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Clear.png"
            ctrl.ID = "btnclose"
            ctrl.ToolTip = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 2px; position: absolute; width: 19px; height: 20px; right: 1px; border: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(47, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control25
            Return ctrl
        End Function

        Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control25()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As TemplateField
            Dim ctrl As TemplateField = New TemplateField()
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24), Nothing)
            ctrl.HeaderText = "Sl#"
            ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As BoundField
            Dim ctrl As BoundField = New BoundField()
            ctrl.DataField = "REQDATE"
            ctrl.HeaderText = "Requested Date"
            ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As BoundField
            Dim ctrl As BoundField = New BoundField()
            ctrl.DataField = "PT_NO"
            ctrl.HeaderText = "Patient No"
            ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        <input id=""rrslno"" type=""hidden"" data-rrslno='")
            ctrl.SetStaticString(1, "' class=""noclass"" />" & vbCrLf & "                                        <input id=""rrPtno"" type=""hidden"" data-rrslno='")
            ctrl.SetStaticString(2, "' class=""noclass"" />" & vbCrLf & "                                        <input id=""rrIpno"" type=""hidden"" data-rrslno='")
            ctrl.SetStaticString(3, "' class=""noclass"" />" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control30
            Return ctrl
        End Function

        Public Sub __DataBind__control30(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, System.Convert.ToString(Eval("PA_CODE"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Eval("PT_NO"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(Eval("IP_NO"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PTC_PTNAME"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control31
            Return ctrl
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
            dataBindingExpressionBuilderTarget.Text = System.Web.HttpUtility.HtmlEncode(Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Eval("PTC_PTNAME"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control30()
            Dim nameLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
            nameLabel = Me.__BuildControl__control31()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As TemplateField
            Dim ctrl As TemplateField = New TemplateField()
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control29), Nothing)
            ctrl.HeaderText = "Patient Name"
            Me.__BuildControl__control32(ctrl.HeaderStyle)
            Me.__BuildControl__control33(ctrl.ItemStyle)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As BoundField
            Dim ctrl As BoundField = New BoundField()
            ctrl.DataField = "PA_HISTORY"
            ctrl.HeaderText = "History"
            ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As TemplateField = Me.__BuildControl__control23()
            __ctrl.Add(serialField)
            Dim requestDateField As BoundField = Me.__BuildControl__control26()
            __ctrl.Add(requestDateField)
            Dim patientNoField As BoundField = Me.__BuildControl__control27()
            __ctrl.Add(patientNoField)
            Dim patientNameField As TemplateField = Me.__BuildControl__control28()
            __ctrl.Add(patientNameField)
            Dim historyField As BoundField = Me.__BuildControl__control34()
            __ctrl.Add(historyField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdPatients() As GridView
            Dim ctrl As GridView = New GridView()
            Me.grdPatients = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdPatients"
            ctrl.CssClass = "CommonTable dataTable grdPatient"
            ctrl.BorderStyle = BorderStyle.None
            ctrl.CellPadding = 4
            ctrl.AllowPaging = True
            ctrl.AutoGenerateColumns = False
            ctrl.GridLines = GridLines.None
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.ShowHeaderWhenEmpty = True
            Me.__BuildControl__control17(ctrl.RowStyle)
            Me.__BuildControl__control18(ctrl.AlternatingRowStyle)
            Me.__BuildControl__control19(ctrl.HeaderStyle)
            Me.__BuildControl__control20(ctrl.PagerSettings)
            Me.__BuildControl__control21(ctrl.PagerStyle)
            Me.__BuildControl__control22(ctrl.Columns)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim closeButton As ImageButton
            Dim patientsGrid As GridView
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divHeadings"" style=""width: 99.1% !important;"">" & vbCrLf & "                        Previous request for pathological examination" & vbCrLf & "                    "))
            closeButton = Me.__BuildControlbtnclose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div id=""divRepeater"" class=""LGBorder LGShadow"" style=""max-height: 240px; overflow: auto; padding: 0px; width: 96%; margin-left: 2%; top: 20px;"">" & vbCrLf & "                        "))
            patientsGrid = Me.__BuildControlgrdPatients()
            parser.AddParsedSubObject(patientsGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel4() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel4 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
            ctrl.ID = "UpdatePanel4"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidProcedureCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidProcedureCode = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidProcedureCode"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidSerailNo() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidSerailNo = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSerailNo"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseRequest() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnCloseRequest = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnCloseRequest"
            ctrl.Value = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 150px;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManager As ScriptManager
            Dim closeRequestButton As HtmlInputButton
            Dim rightCloseButton As HtmlGenericControl
            Dim loadMessage As UpdateProgress
            Dim patientPanel, requestPanel, buttonsPanel, searchPanel As UpdatePanel
            Dim procedureCode, serialNo As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            scriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""TitleDisplay"">" & vbCrLf & "            Pathology Request" & vbCrLf & "                    <div id=""DivPageNavi"">" & vbCrLf & "                        <span class=""SubTitleRight""></span>" & vbCrLf & "                    </div>" & vbCrLf & "            "))
            rightCloseButton = Me.__BuildControlDivRightCloseButton()
            parser.AddParsedSubObject(rightCloseButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div id=""divContent"">" & vbCrLf & "            <div id=""SummaryDiv"" class=""LGShadow"">" & vbCrLf & "                "))
            loadMessage = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(loadMessage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                "))
            patientPanel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(patientPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "            "))
            requestPanel = Me.__BuildControlupdatepanel2()
            parser.AddParsedSubObject(requestPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            buttonsPanel = Me.__BuildControlupdatepanelButtons()
            parser.AddParsedSubObject(buttonsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""divErrorMessage"" style=""position: fixed; top: 50%; left: 50%;"">" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div id=""divPathologySearch"" style=""display: none; z-index: 1000;"" class=""LGShadow LGBorder "">" & vbCrLf & "            "))
            searchPanel = Me.__BuildControlUpdatePanel4()
            parser.AddParsedSubObject(searchPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divFooter"" class=""LGBorder LGShadow"" style=""background-color: #999999; padding: 10px; text-align: center; bottom: 1px; width: 98%; position: absolute;"">" & vbCrLf & "                "))
            procedureCode = Me.__BuildControlhidProcedureCode()
            parser.AddParsedSubObject(procedureCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            serialNo = Me.__BuildControlhidSerailNo()
            parser.AddParsedSubObject(serialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            closeRequestButton = Me.__BuildControlbtnCloseRequest()
            parser.AddParsedSubObject(closeRequestButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ns_pathologyrequest_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -231157829
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
