Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Builds the page for marking a blood bag as physically damaged, unuseful or expired in code.
    ''' Each __BuildControl method creates one control, stores it in the matching field of
    ''' BloodBank_ConfirmBagDamageMarking, and adds it to its parent in markup order.
    ''' IRequiresSessionState gives the page read and write access to Session, where Session_Start
    ''' in global_asax puts HoCode.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class bloodbank_confirmbagdamagemarking_aspx
        Inherits Global.BloodBank_ConfirmBagDamageMarking
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance of the page in the application domain. The first constructor
        ''' fills these three, and every later request reuses them.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The path the page answers to; the dependency list below repeats it.
            Me.AppRelativeVirtualPath = "~/BloodBank/ConfirmBagDamageMarking.aspx"
            ' Only the first construction reads the string resource and wraps the dependencies.
            ' After that __initialized is True and the shared values are reused as they are.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) gives two elements, indexes 0 and 1: one for the markup file
                ' and one for its code-behind.
                Dim dependencies(1) As String
                dependencies(0) = "~/BloodBank/ConfirmBagDamageMarking.aspx"
                dependencies(1) = "~/BloodBank/ConfirmBagDamageMarking.aspx.vb"
                ' Wrapped once here and attached to each instance in FrameworkInitialize, so a
                ' change to either file invalidates the built page.
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so this sets a very long limit on how long a request to
            ' this page may run.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by name, such as Page_Load.
        ''' Handlers in the code-behind therefore have to be attached with Handles or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The title element's only child is this fixed literal, which browsers show as the tab
        ''' text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTitle() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Blood Bank :: Cross Match Details Entry Form"))
            Return ctrl
        End Function

        ''' <summary>
        ''' HtmlLink resolves the relative href against the page's folder ~/BloodBank/, so
        ''' ../Img/favicon.ico points at ~/Img/favicon.ico.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlFaviconLink() As HtmlLink
            Dim ctrl As New HtmlLink()
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            ctrl.Href = "../Img/favicon.ico"
            Return ctrl
        End Function

        ''' <summary>
        ''' The stylesheet links resolve the same way. The order __BuildControlHead1 adds them in is
        ''' the order the browser applies them, so a later sheet wins when rules are equally
        ''' specific.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlStyleLink() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlStatusMenuLink() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/StatusMenuCss/StatusMenu.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPatientRecordLink() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlJQueryUILink() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        ''' <summary>
        ''' The head gets six children in a fixed order: the title, the favicon, then the four
        ''' stylesheet links. __RenderHead1 renders them by index, so the order here and there has
        ''' to match.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim title As HtmlTitle = __BuildControlTitle()
            Dim faviconLink, styleLink, statusMenuLink, patientRecordLink, jqueryUILink As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            faviconLink = __BuildControlFaviconLink()
            parser.AddParsedSubObject(faviconLink)
            styleLink = __BuildControlStyleLink()
            parser.AddParsedSubObject(styleLink)
            statusMenuLink = __BuildControlStatusMenuLink()
            parser.AddParsedSubObject(statusMenuLink)
            patientRecordLink = __BuildControlPatientRecordLink()
            parser.AddParsedSubObject(patientRecordLink)
            jqueryUILink = __BuildControlJQueryUILink()
            parser.AddParsedSubObject(jqueryUILink)
            ' Replaces the head's own child rendering with __RenderHead1. That method writes the
            ' six children and then the inline head content taken from the string resource.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
            Return ctrl
        End Function

        ''' <summary>
        ''' parameterContainer is the head, and indexes 0 to 5 are the six children added in
        ''' __BuildControlHead1. Adding, removing or reordering a child there needs the same change
        ''' here, or an index goes out of range or the wrong element is rendered.
        ''' </summary>
        Private Sub __RenderHead1(writer As HtmlTextWriter, parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(writer)
            parameterContainer.Controls(1).RenderControl(writer)
            parameterContainer.Controls(2).RenderControl(writer)
            parameterContainer.Controls(3).RenderControl(writer)
            parameterContainer.Controls(4).RenderControl(writer)
            parameterContainer.Controls(5).RenderControl(writer)
            ' Two slices of the page's string resource, each given as an offset and a length, are
            ' written around the request value.
            Me.WriteUTF8ResourceString(writer, 794, 5482, True)
            ' Request("EditVal") looks in the query string, form, cookies and server variables in
            ' turn. JavaScriptStringEncode escapes quotes, backslashes and control characters so
            ' the value stays inside a JavaScript string literal; for example, it's becomes it\'s,
            ' and a missing value writes nothing.
            writer.Write(HttpUtility.JavaScriptStringEncode(Request("EditVal")))
            Me.WriteUTF8ResourceString(writer, 6337, 3139, True)
        End Sub

        ''' <summary>
        ''' The heading div sits outside the form, and its text is a plain literal, so changing the
        ''' heading means changing this string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldivPatientTitle() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divPatientTitle = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            ctrl.ID = "divPatientTitle"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Mark Component/Wholeblood Bag As Damage / Unuseful / Expiry" & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' A ScriptManager has to be in the form before any UpdatePanel, which is why
        ''' __BuildControlForm1 adds it first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        ''' <summary>
        ''' The photo starts as the placeholder image. Its src resolves against ~/BloodBank/, giving
        ''' ~/Img/nophoto.png.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlimgPhoto() As HtmlImage
            Dim ctrl As New HtmlImage()
            imgPhoto = ctrl
            ' A control built inside a template gets the page as its TemplateControl, so its
            ' relative URLs resolve the same way as for controls built directly on the page.
            ctrl.TemplateControl = Me
            ctrl.Src = "../Img/nophoto.png"
            ctrl.ID = "imgPhoto"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 4px; border-color: rgb(168, 168, 168); height: 70px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Body of UpdPanel2's template, run when the panel instantiates its ContentTemplate. It
        ''' adds an opening literal from the resource, then the photo, then the closing div.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlUpdPanel2Content(container As Control)
            Dim photo As HtmlImage
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10252, 116, True))
            photo = __BuildControlimgPhoto()
            parser.AddParsedSubObject(photo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' The trigger names its control and event only as strings. Renaming btnCloseImgUpload or
        ''' changing its event breaks it at run time, when the trigger is resolved, not at compile
        ''' time.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdPanel2Trigger() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnCloseImgUpload"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlUpdPanel2Triggers(triggers As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = __BuildControlUpdPanel2Trigger()
            triggers.Add(trigger)
        End Sub

        ''' <summary>
        ''' The panel's content comes from the template above. The trigger lets a ServerClick of the
        ''' Back button, which sits outside the panel, refresh only this panel through an
        ''' asynchronous postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdPanel2() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            UpdPanel2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlUpdPanel2Content))
            ctrl.ID = "UpdPanel2"
            __BuildControlUpdPanel2Triggers(ctrl.Triggers)
            Return ctrl
        End Function

        ''' <summary>
        ''' Bag number box; like the other detail boxes it is disabled, so the user can see but not
        ''' edit its value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBagNo() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtBagNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBagNo"
            ' Browsers do not post a disabled input, so this box's value does not come back on a
            ' Save postback. hidBagNo below is a field the browser does post.
            ctrl.Disabled = True
            ctrl.Name = "txtBagNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bag No")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;color:Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' MaxLength renders as maxlength, which limits only what a user types in the browser;
            ' it has no effect on a value the server sets.
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        ''' <summary>
        ''' A server-side hidden field, posted back with the form even though the visible bag number
        ''' box is disabled.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidBagNo() As HiddenField
            Dim ctrl As New HiddenField()
            hidBagNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidBagNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBloodGroup() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtBloodGroup = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBloodGroup"
            ctrl.Disabled = True
            ctrl.Name = "txtBloodGroup"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Blood Group")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;color:Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtComponent() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtComponent = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtComponent"
            ctrl.Disabled = True
            ctrl.Name = "txtComponent"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Blood Group")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;color:Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBloodVolume() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtBloodVolume = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBloodVolume"
            ctrl.Disabled = True
            ctrl.Name = "txtBloodVolume"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Blood Volume")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;color:Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBaggedTime() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtBaggedTime = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBaggedTime"
            ctrl.Disabled = True
            ctrl.Name = "txtBaggedTime"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bagged Time")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;color:Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtExpiryTime() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtExpiryTime = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtExpiryTime"
            ctrl.Disabled = True
            ctrl.Name = "txtExpiryTime"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Expiry Time")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;color:Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        ''' <summary>
        ''' The first of three status check boxes, followed by Unuseful and Expired.
        ''' ApplyStyleSheetSkin(Me) applies the page's stylesheet theme skin first, so the
        ''' properties set after it override the skin.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlChkDamaged() As CheckBox
            Dim ctrl As New CheckBox()
            ChkDamaged = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
            ctrl.ID = "ChkDamaged"
            ' ChrW(160) is a non-breaking space; it pads the label on both sides so the text does
            ' not touch its box or the next one.
            ctrl.Text = ChrW(160) & "Physically Damaged" & ChrW(160)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkUnuseful() As CheckBox
            Dim ctrl As New CheckBox()
            chkUnuseful = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left:10px;")
            ctrl.ID = "chkUnuseful"
            ctrl.Text = ChrW(160) & "Unuseful" & ChrW(160)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkExpired() As CheckBox
            Dim ctrl As New CheckBox()
            chkExpired = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left:10px;")
            ctrl.ID = "chkExpired"
            ctrl.Text = ChrW(160) & "Expired" & ChrW(160)
            Return ctrl
        End Function

        ''' <summary>
        ''' Box for the reason. The maxlength of 250 is an HTML attribute the browser applies while
        ''' the user types, and Cols 20 with Rows 4 set the default size before the 100% width style
        ''' takes over.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRemarks() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtRemarks = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtRemarks"
            ctrl.ID = "txtRemarks"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "250")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Remarks")
            ctrl.Cols = 20
            ctrl.Rows = 4
            Return ctrl
        End Function

        ''' <summary>
        ''' As a submit input, Save posts the whole form. ASP.NET raises ServerClick on the button
        ''' whose name is among the posted fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegistration() As HtmlInputSubmit
            Dim ctrl As New HtmlInputSubmit()
            btnRegistration = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnRegistration"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            ctrl.Value = "Save"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 50px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Clear and Close below are submit inputs as well, so each posts back. The clicked one is
        ''' known by which name is in the posted form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegClear() As HtmlInputSubmit
            Dim ctrl As New HtmlInputSubmit()
            btnRegClear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnRegClear"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Clear"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 50px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegClose() As HtmlInputSubmit
            Dim ctrl As New HtmlInputSubmit()
            btnRegClose = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnRegClose"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 50px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' A plain button input does not submit the form. Visibility hidden keeps it invisible
        ''' while it still takes up its place in the layout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPatientCheck() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnPatientCheck = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnPatientCheck"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "visibility: hidden;")
            ctrl.Value = "button"
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts empty on every fresh build of the page; a value set in the browser comes back
        ''' with the next postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidEditval() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidEditval = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidEditval"
            ctrl.Value = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        ''' <summary>
        ''' Body of UPDpanel's template. Resource-based literals hold the table markup between the
        ''' controls, so the order of these AddParsedSubObject calls is the on-screen order of the
        ''' fields, and moving a control here moves it relative to those fixed markup slices.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlUPDpanelContent(container As Control)
            Dim photoPanel As UpdatePanel
            Dim unusefulCheck, expiredCheck As CheckBox
            Dim remarksArea As HtmlTextArea
            Dim saveButton, clearButton, closeButton As HtmlInputSubmit
            Dim patientCheckButton As HtmlInputButton
            Dim editValHidden As HtmlInputHidden
            Dim bagNoText As HtmlInputText
            Dim bagNoHidden As HiddenField
            Dim bloodGroupText, componentText, bloodVolumeText, baggedTimeText, expiryTimeText As HtmlInputText
            Dim damagedCheck As CheckBox
            Dim parser As IParserAccessor = container
            ' Each pair is an offset and a length into the string resource that
            ' FrameworkInitialize sets, and it must match that resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9981, 174, True))
            photoPanel = __BuildControlUpdPanel2()
            parser.AddParsedSubObject(photoPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10888, 197, True))
            bagNoText = __BuildControltxtBagNo()
            parser.AddParsedSubObject(bagNoText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            bagNoHidden = __BuildControlhidBagNo()
            parser.AddParsedSubObject(bagNoHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11409, 202, True))
            bloodGroupText = __BuildControltxtBloodGroup()
            parser.AddParsedSubObject(bloodGroupText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11836, 185, True))
            componentText = __BuildControltxtComponent()
            parser.AddParsedSubObject(componentText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12245, 188, True))
            bloodVolumeText = __BuildControltxtBloodVolume()
            parser.AddParsedSubObject(bloodVolumeText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12660, 187, True))
            baggedTimeText = __BuildControltxtBaggedTime()
            parser.AddParsedSubObject(baggedTimeText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13072, 187, True))
            expiryTimeText = __BuildControltxtExpiryTime()
            parser.AddParsedSubObject(expiryTimeText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13484, 88, True))
            damagedCheck = __BuildControlChkDamaged()
            parser.AddParsedSubObject(damagedCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    </td>" & vbCrLf & "                                                                    <td>" & vbCrLf & "                                                                        "))
            unusefulCheck = __BuildControlchkUnuseful()
            parser.AddParsedSubObject(unusefulCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    </td>" & vbCrLf & "                                                                    <td>" & vbCrLf & "                                                                        "))
            expiredCheck = __BuildControlchkExpired()
            parser.AddParsedSubObject(expiredCheck)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14340, 88, True))
            remarksArea = __BuildControltxtRemarks()
            parser.AddParsedSubObject(remarksArea)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14642, 124, True))
            saveButton = __BuildControlbtnRegistration()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            clearButton = __BuildControlbtnRegClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            closeButton = __BuildControlbtnRegClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            patientCheckButton = __BuildControlbtnPatientCheck()
            parser.AddParsedSubObject(patientCheckButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            editValHidden = __BuildControlhidEditval()
            parser.AddParsedSubObject(editValHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Main panel around the entry form. It has no triggers of its own, so by UpdatePanel
        ''' defaults postbacks from its child buttons, such as Save, Clear and Close, refresh it
        ''' asynchronously.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlUPDpanel() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            UPDpanel = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlUPDpanelContent))
            ctrl.ID = "UPDpanel"
            Return ctrl
        End Function

        ''' <summary>
        ''' The Back button sits outside both panels and is hidden with display none. UpdPanel2's
        ''' trigger finds it by this ID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseImgUpload() As HtmlInputSubmit
            Dim ctrl As New HtmlInputSubmit()
            btnCloseImgUpload = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.ID = "btnCloseImgUpload"
            ctrl.Value = "Back"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; right: 3%; position: absolute; margin-top: 6px")
            Return ctrl
        End Function

        ''' <summary>
        ''' The form holds, in order, the ScriptManager, the main panel inside the registration div,
        ''' the Back button and the hidden photo capture iframe.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlForm1() As HtmlForm
            Dim ctrl As New HtmlForm()
            Form1 = ctrl
            ctrl.ID = "Form1"
            Dim scriptManager As ScriptManager
            Dim mainPanel As UpdatePanel
            Dim backButton As HtmlInputSubmit
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            scriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <!-----Main Registration Divion Started--------->" & vbCrLf & "    <div id=""PRegistrationDiv"" class=""InnTable"" style=""width: 100%; height: 200px;"">" & vbCrLf & "        "))
            mainPanel = __BuildControlUPDpanel()
            parser.AddParsedSubObject(mainPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            backButton = __BuildControlbtnCloseImgUpload()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <iframe id=""divPhotoCapture"" style=""padding: 0px 0px 0px 0px; display: none;""></iframe>" & vbCrLf & "    <!--- End of PRegistrationDiv ----->" & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the page from top to bottom: the doctype and html opening, the head, a resource
        ''' slice, the title div, the form, and the closing body and html tags.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(page As bloodbank_confirmbagdamagemarking_aspx)
            ' InitializeCulture runs before any control is built, so the request's culture is
            ' already in place when the controls are created.
            InitializeCulture()
            Dim head As HtmlHead
            Dim titleDiv As HtmlGenericControl
            Dim form As HtmlForm
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9483, 12, True))
            titleDiv = __BuildControldivPatientTitle()
            parser.AddParsedSubObject(titleDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            form = __BuildControlForm1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs for each request before the page lifecycle. The string resource pointer has to be
        ''' set before __BuildControlTree, because every CreateResourceBasedLiteralControl and
        ''' WriteUTF8ResourceString call reads from it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            ' Marks the form, query string and cookies for request validation. Values that look
            ' like markup then raise an error when code first reads them, for example through
            ' Request("EditVal").
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that the framework uses to identify this page type.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1078424141
        End Function

        ''' <summary>
        ''' Hands the request straight to the base Page, which runs the full lifecycle.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
