' Defines plain data classes that XmlSerializer reads from and writes to XML under the namespace
' given in each XmlTypeAttribute. Every class is private fields behind public read/write
' properties with no logic, so each XML element maps to the property with the same name. Every
' class whose name ends in Result carries an ErrorMessage string beside its payload. Within this
' file, ElinkDetails, ElinkURL, Item and UserVolume appear only as array elements inside result
' classes, and ItemAdvPropertiesResult extends ItemPropertiesResult. Option Strict Off below
' allows implicit narrowing conversions and late binding, but only in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebReference

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class LoginResult

        ''' <summary>
        ''' ErrorMessage, Token and ClientEncryptedPassword are independent strings. Nothing stops a
        ''' reply from filling both ErrorMessage and Token, so a caller has to test each. A missing
        ''' element leaves its field Nothing and an empty element gives an empty string, so
        ''' String.IsNullOrEmpty treats the two cases alike.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' Token is kept exactly as received. Nothing in this class trims it, validates it or
        ''' tracks whether it is still usable.
        ''' </summary>
        Private tokenField As String

        ''' <summary>
        ''' ClientEncryptedPassword is held as opaque text. Nothing in this class encrypts or
        ''' decrypts it, so the setter stores whatever string reference it is given.
        ''' </summary>
        Private clientEncryptedPasswordField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                ' Every getter and setter in this file only reads or writes its backing field.
                ' XmlSerializer calls the setter once for each matching element while it reads a
                ' reply, so any logic added to these bodies would run on every parsed reply.
                Return Me.errorMessageField
            End Get
            Set
                ' Setting ErrorMessage to Nothing is allowed and clears it. When XmlSerializer
                ' writes, it skips a Nothing string, so the element is left out rather than sent
                ' empty.
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClientEncryptedPassword() As String
            Get
                Return Me.clientEncryptedPasswordField
            End Get
            Set
                Me.clientEncryptedPasswordField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class FilePropertiesResult

        ''' <summary>
        ''' FileExists is a Short, not a Boolean, so the XML must carry an integer in the xs:short
        ''' range -32768 to 32767. A value such as 40000, or the text true, makes XmlSerializer
        ''' throw InvalidOperationException for the whole reply. No mapping to a Boolean exists
        ''' here, so callers compare the number themselves.
        ''' </summary>
        Private fileExistsField As Short

        ''' <summary>
        ''' ErrorMessage and the file data are separate fields. A reply can fill either one or both,
        ''' and nothing in this class forces a choice.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' Size arrives as text, not as a number, so callers must parse it. Long.Parse on the text
        ''' 1048576 gives 1048576, but Long.Parse throws on an empty string or Nothing, so
        ''' Long.TryParse is the tolerant route.
        ''' </summary>
        Private sizeField As String

        ''' <summary>
        ''' DateLastModifiedInGMT is kept as an unparsed string in whatever format the service
        ''' writes. Converting it to DateTime is left to the caller.
        ''' </summary>
        Private dateLastModifiedInGMTField As String

        ''' <summary>
        ''' DateTimeInTicks is a 64-bit Long that stays 0 when the element is absent. That case
        ''' cannot be told apart from a real 0 sent in the reply.
        ''' </summary>
        Private dateTimeInTicksField As Long

        '''<remarks/>
        Public Property FileExists() As Short
            Get
                Return Me.fileExistsField
            End Get
            Set
                ' Assigning here does no range check, so any Short, including a negative one, is
                ' stored as given.
                Me.fileExistsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Size() As String
            Get
                Return Me.sizeField
            End Get
            Set
                Me.sizeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DateLastModifiedInGMT() As String
            Get
                Return Me.dateLastModifiedInGMTField
            End Get
            Set
                Me.dateLastModifiedInGMTField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DateTimeInTicks() As Long
            Get
                Return Me.dateTimeInTicksField
            End Get
            Set
                Me.dateTimeInTicksField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ElinkDetails

        ''' <summary>
        ''' ElinkDetails is one entry of the ElinksDetails array in SendElinkListResult and pairs
        ''' two plain strings. It has no ErrorMessage of its own, so only the enclosing result can
        ''' carry error text.
        ''' </summary>
        Private uRLField As String

        Private emailAddressField As String

        '''<remarks/>
        Public Property URL() As String
            Get
                ' URL and EmailAddress are not checked to be a valid link or address, so a
                ' malformed value is stored as is. XmlSerializer matches element names
                ' case-sensitively against property names. Renaming URL to Url would leave an
                ' incoming URL element unmatched and this field Nothing.
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class SendElinkListResult

        ''' <summary>
        ''' SendElinkListResult combines error text, a success flag and a list of per-entry details.
        ''' ELinkSent is a value type, so when its element is absent it stays False, exactly as if
        ''' the reply had said false.
        ''' </summary>
        Private errorMessageField As String

        Private eLinkSentField As Boolean

        ''' <summary>
        ''' XmlSerializer writes ElinksDetails as a wrapper element named after the property, with
        ''' one child per entry named after the type. If the wrapper is missing, the array stays
        ''' Nothing. If the wrapper is present but empty, the result is a zero-length array. Test
        ''' for Nothing before looping with For Each.
        ''' </summary>
        Private elinksDetailsField() As ElinkDetails

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ELinkSent() As Boolean
            Get
                Return Me.eLinkSentField
            End Get
            Set
                Me.eLinkSentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ElinksDetails() As ElinkDetails()
            Get
                ' The getter returns the array reference held in the field, not a copy. Changing
                ' an element through it changes this object's data, and the setter replaces the
                ' reference without copying.
                Return Me.elinksDetailsField
            End Get
            Set
                Me.elinksDetailsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class GroupShareAddResult

        ''' <summary>
        ''' GroupShareCreated defaults to False, so an absent element and an explicit false give the
        ''' same state. ErrorMessage is the only member that can hold a reason.
        ''' </summary>
        Private errorMessageField As String

        Private groupShareCreatedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property GroupShareCreated() As Boolean
            Get
                Return Me.groupShareCreatedField
            End Get
            Set
                Me.groupShareCreatedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class UserAddResult

        ''' <summary>
        ''' UserCreated and ErrorMessage are not tied together. A reply with UserCreated True and a
        ''' non-empty ErrorMessage is stored as is, with no consistency check.
        ''' </summary>
        Private errorMessageField As String

        Private userCreatedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property UserCreated() As Boolean
            Get
                Return Me.userCreatedField
            End Get
            Set
                Me.userCreatedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class GetClientAppInfoResult

        ''' <summary>
        ''' Version is a string and is not parsed into System.Version, so a caller must convert it
        ''' before comparing. As strings, 10.0 sorts before 9.0, because the character 1 comes
        ''' before 9. As Version objects, New Version("10.0") &gt; New Version("9.0") is True.
        ''' </summary>
        Private errorMessageField As String

        Private versionField As String

        ''' <summary>
        ''' URL is plain text and is not checked to be well formed. Uri.TryCreate is one way for a
        ''' caller to test it before use.
        ''' </summary>
        Private uRLField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class GetDropBoxDefaultsResult

        ''' <summary>
        ''' GetDropBoxDefaultsResult returns a group of settings in one object. Apart from
        ''' ErrorMessage, ShareDays is the only non-string member. Every Flag property is a String,
        ''' so the accepted values come from the reply, and callers compare the text themselves.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' ShareDays maps to xs:int, so values from -2147483648 to 2147483647 deserialize.
        ''' Non-numeric or out-of-range text fails the whole reply, and an absent element leaves 0.
        ''' </summary>
        Private shareDaysField As Integer

        Private flagLogField As String

        Private flagEmailField As String

        Private flagEmailFromSystemField As String

        Private emailSubjectField As String

        ''' <summary>
        ''' EmailBody is stored verbatim after XML unescaping. A body sent as &amp;lt;b&amp;gt;
        ''' arrives here as &lt;b&gt;, so any HTML in it is live text for whoever displays it.
        ''' </summary>
        Private emailBodyField As String

        Private flagAttachmentField As String

        Private flagReadReceiptField As String

        Private flagOverwriteField As String

        ''' <summary>
        ''' SubFolderNamePrompt is text like the other members and is Nothing whenever the element
        ''' is not sent.
        ''' </summary>
        Private subFolderNamePromptField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ShareDays() As Integer
            Get
                Return Me.shareDaysField
            End Get
            Set
                Me.shareDaysField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagLog() As String
            Get
                Return Me.flagLogField
            End Get
            Set
                Me.flagLogField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagEmail() As String
            Get
                Return Me.flagEmailField
            End Get
            Set
                Me.flagEmailField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagEmailFromSystem() As String
            Get
                Return Me.flagEmailFromSystemField
            End Get
            Set
                Me.flagEmailFromSystemField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmailSubject() As String
            Get
                Return Me.emailSubjectField
            End Get
            Set
                Me.emailSubjectField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmailBody() As String
            Get
                Return Me.emailBodyField
            End Get
            Set
                Me.emailBodyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagAttachment() As String
            Get
                Return Me.flagAttachmentField
            End Get
            Set
                Me.flagAttachmentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagReadReceipt() As String
            Get
                Return Me.flagReadReceiptField
            End Get
            Set
                Me.flagReadReceiptField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagOverwrite() As String
            Get
                Return Me.flagOverwriteField
            End Get
            Set
                Me.flagOverwriteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SubFolderNamePrompt() As String
            Get
                Return Me.subFolderNamePromptField
            End Get
            Set
                Me.subFolderNamePromptField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class GetELinkDefaultsResult

        ''' <summary>
        ''' GetELinkDefaultsResult shares several member names with GetDropBoxDefaultsResult. The
        ''' two are unrelated types, though, so code that handles both cannot cast one to the other
        ''' and must copy property by property.
        ''' </summary>
        Private errorMessageField As String

        Private shareDaysField As Integer

        Private flagLogField As String

        Private flagEmailField As String

        Private flagMediaViewField As String

        ''' <summary>
        ''' DownloadLimit is an Integer that stays 0 when its element is missing. Nothing here says
        ''' whether 0 means no downloads or no limit, so callers must not assume either meaning.
        ''' </summary>
        Private downloadLimitField As Integer

        Private flagViewOnlyField As String

        Private flagWatermarkField As String

        ''' <summary>
        ''' WatermarkCenter and WatermarkBottom are independent strings and are stored even when
        ''' FlagWatermark is empty, because no property here checks another.
        ''' </summary>
        Private watermarkCenterField As String

        Private watermarkBottomField As String

        Private flagEmailFromSystemField As String

        Private emailSubjectField As String

        Private emailBodyField As String

        Private flagAttachmentField As String

        ''' <summary>
        ''' FlagReadReceipt is the last member and, like every Flag property here, is a free-form
        ''' String with no allowed-value list in this class.
        ''' </summary>
        Private flagReadReceiptField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ShareDays() As Integer
            Get
                Return Me.shareDaysField
            End Get
            Set
                Me.shareDaysField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagLog() As String
            Get
                Return Me.flagLogField
            End Get
            Set
                Me.flagLogField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagEmail() As String
            Get
                Return Me.flagEmailField
            End Get
            Set
                Me.flagEmailField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagMediaView() As String
            Get
                Return Me.flagMediaViewField
            End Get
            Set
                Me.flagMediaViewField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DownloadLimit() As Integer
            Get
                Return Me.downloadLimitField
            End Get
            Set
                Me.downloadLimitField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagViewOnly() As String
            Get
                Return Me.flagViewOnlyField
            End Get
            Set
                Me.flagViewOnlyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagWatermark() As String
            Get
                Return Me.flagWatermarkField
            End Get
            Set
                Me.flagWatermarkField = value
            End Set
        End Property

        '''<remarks/>
        Public Property WatermarkCenter() As String
            Get
                Return Me.watermarkCenterField
            End Get
            Set
                Me.watermarkCenterField = value
            End Set
        End Property

        '''<remarks/>
        Public Property WatermarkBottom() As String
            Get
                Return Me.watermarkBottomField
            End Get
            Set
                Me.watermarkBottomField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagEmailFromSystem() As String
            Get
                Return Me.flagEmailFromSystemField
            End Get
            Set
                Me.flagEmailFromSystemField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmailSubject() As String
            Get
                Return Me.emailSubjectField
            End Get
            Set
                Me.emailSubjectField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmailBody() As String
            Get
                Return Me.emailBodyField
            End Get
            Set
                Me.emailBodyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagAttachment() As String
            Get
                Return Me.flagAttachmentField
            End Get
            Set
                Me.flagAttachmentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FlagReadReceipt() As String
            Get
                Return Me.flagReadReceiptField
            End Get
            Set
                Me.flagReadReceiptField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ClientGetUploadPathResult

        ''' <summary>
        ''' UploadPath is a single path string that is not normalised or checked. If a caller passes
        ''' Nothing to System.IO.Path.Combine, that call throws ArgumentNullException.
        ''' </summary>
        Private errorMessageField As String

        Private uploadPathField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property UploadPath() As String
            Get
                Return Me.uploadPathField
            End Get
            Set
                Me.uploadPathField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ClientGetAddInVersionResult

        ''' <summary>
        ''' ClientGetAddInVersionResult has the same three members as GetClientAppInfoResult but is
        ''' a separate class. A value of one type cannot be passed where the other is expected
        ''' without copying each property.
        ''' </summary>
        Private errorMessageField As String

        Private versionField As String

        Private uRLField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ElinkURL

        ''' <summary>
        ''' ElinkURL wraps one URL string so it can be an element of the ELinkURLs array in
        ''' SendElinkResult. Each entry serializes as an ElinkURL element with a URL child.
        ''' </summary>
        Private uRLField As String

        '''<remarks/>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class SendElinkResult

        ''' <summary>
        ''' SendElinkResult differs from SendElinkListResult only in its array. ELinkURLs holds
        ''' ElinkURL entries that carry just a URL, instead of URL and email pairs.
        ''' </summary>
        Private errorMessageField As String

        Private eLinkSentField As Boolean

        ''' <summary>
        ''' A Nothing array means the element was absent, and a zero-length array means it was
        ''' present but empty. ELinkSent can be True while this is Nothing, because nothing ties the
        ''' two together.
        ''' </summary>
        Private eLinkURLsField() As ElinkURL

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ELinkSent() As Boolean
            Get
                Return Me.eLinkSentField
            End Get
            Set
                Me.eLinkSentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ELinkURLs() As ElinkURL()
            Get
                Return Me.eLinkURLsField
            End Get
            Set
                Me.eLinkURLsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ItemDetails

        ''' <summary>
        ''' ItemDetails pairs a Type string with a Path string. This class does not define which
        ''' Type values are accepted.
        ''' </summary>
        Private typeField As String

        Private pathField As String

        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Path() As String
            Get
                Return Me.pathField
            End Get
            Set
                Me.pathField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class DocIndexingResult

        ''' <summary>
        ''' SuccessCount is an xs:int count with no companion total. A reply of 3 cannot show by
        ''' itself how many items were attempted, so callers compare it against their own count if
        ''' needed.
        ''' </summary>
        Private errorMessageField As String

        Private successCountField As Integer

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SuccessCount() As Integer
            Get
                Return Me.successCountField
            End Get
            Set
                Me.successCountField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ItemToIndex

        ''' <summary>
        ''' ItemToIndex holds only a Path, while ItemToCopy, ItemToCut and ItemToDelete also carry a
        ''' Type.
        ''' </summary>
        Private pathField As String

        '''<remarks/>
        Public Property Path() As String
            Get
                Return Me.pathField
            End Get
            Set
                Me.pathField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class IndexedItemPropertiesResult

        ''' <summary>
        ''' Indexed maps to xs:short and PageNumber to xs:long. A value outside -32768 to 32767 in
        ''' Indexed fails deserialization, even though PageNumber beside it accepts values up to
        ''' 9223372036854775807.
        ''' </summary>
        Private errorMessageField As String

        Private indexedField As Short

        Private pageNumberField As Long

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Indexed() As Short
            Get
                Return Me.indexedField
            End Get
            Set
                Me.indexedField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PageNumber() As Long
            Get
                Return Me.pageNumberField
            End Get
            Set
                Me.pageNumberField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ItemImageResult

        ''' <summary>
        ''' ItemImageResult pairs error text with raw image bytes. The bytes carry no format or size
        ''' fields, so callers must detect the image type from the data itself.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' The bytes travel in XML as base64 text, which grows the payload by a third: 3 bytes
        ''' become 4 characters. A 30000-byte image therefore arrives as 40000 characters.
        ''' </summary>
        Private imageStreamField() As Byte

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property ImageStream() As Byte()
            Get
                ' The getter returns the same array instance held in the field, so writing into it
                ' changes the stored image. A Nothing value means no image element was received.
                Return Me.imageStreamField
            End Get
            Set
                ' The base64Binary DataType on this property makes XmlSerializer decode the
                ' element text into bytes before this setter runs. Text that is not valid base64
                ' fails the read with an exception instead of reaching here.
                Me.imageStreamField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemAdvPropertiesResult))>  _
    Partial Public Class ItemPropertiesResult

        ''' <summary>
        ''' ItemPropertiesResult is the base class for item property replies. Its XmlInclude names
        ''' ItemAdvPropertiesResult, so XmlSerializer can read and write that subclass, marked with
        ''' an xsi:type attribute, wherever this type is declared. Without it, a subclass instance
        ''' in such a place makes serialization throw InvalidOperationException.
        ''' </summary>
        Private errorMessageField As String

        Private sizeField As String

        ''' <summary>
        ''' Size and Count are strings, not numbers. Integer.Parse on an empty or Nothing Count
        ''' throws, so use TryParse where a value may be missing.
        ''' </summary>
        Private countField As String

        ''' <summary>
        ''' DateCreated and DateLastModified stay as unparsed text in whatever format the reply
        ''' uses.
        ''' </summary>
        Private dateCreatedField As String

        Private dateLastModifiedField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Size() As String
            Get
                Return Me.sizeField
            End Get
            Set
                Me.sizeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Count() As String
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DateCreated() As String
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DateLastModified() As String
            Get
                Return Me.dateLastModifiedField
            End Get
            Set
                Me.dateLastModifiedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ItemAdvPropertiesResult
        Inherits ItemPropertiesResult

        ''' <summary>
        ''' ItemAdvPropertiesResult adds four VC_ strings to the members it inherits. XmlSerializer
        ''' handles the inherited ErrorMessage, Size, Count and date members before these. An
        ''' instance can be used anywhere an ItemPropertiesResult is expected.
        ''' </summary>
        Private vC_CommentsField As String

        Private vC_CheckoutCommentsField As String

        ''' <summary>
        ''' VC_CheckoutStatusDate is text like the base-class dates and is not converted to
        ''' DateTime.
        ''' </summary>
        Private vC_CheckoutStatusDateField As String

        ''' <summary>
        ''' VC_CheckoutStatusByName is stored as sent, and Nothing when the element is absent.
        ''' </summary>
        Private vC_CheckoutStatusByNameField As String

        '''<remarks/>
        Public Property VC_Comments() As String
            Get
                Return Me.vC_CommentsField
            End Get
            Set
                Me.vC_CommentsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property VC_CheckoutComments() As String
            Get
                Return Me.vC_CheckoutCommentsField
            End Get
            Set
                Me.vC_CheckoutCommentsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property VC_CheckoutStatusDate() As String
            Get
                Return Me.vC_CheckoutStatusDateField
            End Get
            Set
                Me.vC_CheckoutStatusDateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property VC_CheckoutStatusByName() As String
            Get
                Return Me.vC_CheckoutStatusByNameField
            End Get
            Set
                Me.vC_CheckoutStatusByNameField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class AppendChunkResult

        ''' <summary>
        ''' AppendChunkResult reports one append step through ChunkAppended and ErrorMessage. Each
        ''' reply stands alone, so this object keeps no running offset or total across chunks.
        ''' </summary>
        Private errorMessageField As String

        Private chunkAppendedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ChunkAppended() As Boolean
            Get
                Return Me.chunkAppendedField
            End Get
            Set
                Me.chunkAppendedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class UploadFileResult

        ''' <summary>
        ''' Uploaded defaults to False, so a reply missing that element looks the same as a failed
        ''' upload. ErrorMessage is where any reason appears.
        ''' </summary>
        Private errorMessageField As String

        Private uploadedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Uploaded() As Boolean
            Get
                Return Me.uploadedField
            End Get
            Set
                Me.uploadedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class PasteResult

        ''' <summary>
        ''' Pasted and ErrorMessage follow the same flag-plus-text pattern. Neither is checked
        ''' against the other when set.
        ''' </summary>
        Private errorMessageField As String

        Private pastedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Pasted() As Boolean
            Get
                Return Me.pastedField
            End Get
            Set
                Me.pastedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class CopyItemsResult

        ''' <summary>
        ''' Copied reports the copy outcome as one Boolean for the whole call. No per-item status
        ''' exists in this class.
        ''' </summary>
        Private errorMessageField As String

        Private copiedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Copied() As Boolean
            Get
                Return Me.copiedField
            End Get
            Set
                Me.copiedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ItemToCopy

        ''' <summary>
        ''' ItemToCopy carries a Type and a Path, both unchecked strings. DebuggerStepThrough on
        ''' each class makes the debugger step over these property bodies when stepping through
        ''' calling code.
        ''' </summary>
        Private typeField As String

        Private pathField As String

        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Path() As String
            Get
                Return Me.pathField
            End Get
            Set
                Me.pathField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class CutItemsResult

        ''' <summary>
        ''' Cut is a single Boolean covering the whole request, with ErrorMessage beside it. An
        ''' absent Cut element leaves False.
        ''' </summary>
        Private errorMessageField As String

        Private cutField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cut() As Boolean
            Get
                Return Me.cutField
            End Get
            Set
                Me.cutField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ItemToCut

        ''' <summary>
        ''' SerializableAttribute also lets runtime formatters such as BinaryFormatter save these
        ''' objects by private field name. Renaming typeField or pathField would break data saved
        ''' that way, even though the XML names, which come from the properties, stay the same.
        ''' </summary>
        Private typeField As String

        Private pathField As String

        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Path() As String
            Get
                Return Me.pathField
            End Get
            Set
                Me.pathField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class CreateFolderResult

        ''' <summary>
        ''' FolderCreated stays False unless the reply sets it to true. XML Boolean text accepts
        ''' true, false, 1 or 0, and any other text fails the read.
        ''' </summary>
        Private errorMessageField As String

        Private folderCreatedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FolderCreated() As Boolean
            Get
                Return Me.folderCreatedField
            End Get
            Set
                Me.folderCreatedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class DeleteItemsResult

        ''' <summary>
        ''' Deleted is one Boolean for the whole request, so a partial result cannot be expressed
        ''' here, only through ErrorMessage text.
        ''' </summary>
        Private errorMessageField As String

        Private deletedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Deleted() As Boolean
            Get
                Return Me.deletedField
            End Get
            Set
                Me.deletedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ItemToDelete

        ''' <summary>
        ''' ItemToDelete has the same two members as ItemToCopy and ItemToCut, but the three are
        ''' unrelated types. Code that builds one from another must copy Type and Path itself.
        ''' </summary>
        Private typeField As String

        Private pathField As String

        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Path() As String
            Get
                Return Me.pathField
            End Get
            Set
                Me.pathField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class DownloadFileResult

        ''' <summary>
        ''' DownloadFileResult returns a URL string instead of file bytes, so a caller fetches the
        ''' content separately. The URL is Nothing when absent.
        ''' </summary>
        Private errorMessageField As String

        Private uRLField As String

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class RenameItemResult

        ''' <summary>
        ''' Renamed and ErrorMessage are independent. A False Renamed with an empty ErrorMessage is
        ''' a possible stored state.
        ''' </summary>
        Private errorMessageField As String

        Private renamedField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Renamed() As Boolean
            Get
                Return Me.renamedField
            End Get
            Set
                Me.renamedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class Item

        ''' <summary>
        ''' Item is one entry of ListItemsResult.Items. Size and DateLastModified are strings like
        ''' their counterparts in the property results, so they need parsing before numeric or date
        ''' use.
        ''' </summary>
        Private typeField As String

        Private nameField As String

        Private sizeField As String

        ''' <summary>
        ''' Path and Name are separate strings, and nothing here checks that Path ends with Name.
        ''' </summary>
        Private pathField As String

        Private dateLastModifiedField As String

        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Size() As String
            Get
                Return Me.sizeField
            End Get
            Set
                Me.sizeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Path() As String
            Get
                Return Me.pathField
            End Get
            Set
                Me.pathField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DateLastModified() As String
            Get
                Return Me.dateLastModifiedField
            End Get
            Set
                Me.dateLastModifiedField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ListItemsResult

        ''' <summary>
        ''' ListItemsResult bundles one page of Items with paging numbers and a clipboard flag in a
        ''' single reply.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' Items follows the array rule used throughout this file: Nothing when the element is
        ''' absent, zero length when it is present but empty.
        ''' </summary>
        Private itemsField() As Item

        Private pageNumField As Integer

        ''' <summary>
        ''' PageNum and PageCount are independent Integers. Nothing checks that PageNum lies within
        ''' 1 to PageCount, so PageNum 4 with PageCount 3 is stored as is.
        ''' </summary>
        Private pageCountField As Integer

        ''' <summary>
        ''' ClipboardIsEmpty defaults to False when its element is missing, which reads as a
        ''' non-empty clipboard.
        ''' </summary>
        Private clipboardIsEmptyField As Boolean

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Items() As Item()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PageNum() As Integer
            Get
                Return Me.pageNumField
            End Get
            Set
                Me.pageNumField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PageCount() As Integer
            Get
                Return Me.pageCountField
            End Get
            Set
                Me.pageCountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClipboardIsEmpty() As Boolean
            Get
                Return Me.clipboardIsEmptyField
            End Get
            Set
                Me.clipboardIsEmptyField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class UserVolume

        ''' <summary>
        ''' UserVolume pairs a Username with a Permission string. Permission is free text, so any
        ''' check against known values happens in callers.
        ''' </summary>
        Private usernameField As String

        Private permissionField As String

        '''<remarks/>
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Permission() As String
            Get
                Return Me.permissionField
            End Get
            Set
                Me.permissionField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class ListUserVolumesResult

        Private errorMessageField As String

        ''' <summary>
        ''' UserVolumes follows the same Nothing versus empty-array rule as the other arrays here.
        ''' </summary>
        Private userVolumesField() As UserVolume

        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property UserVolumes() As UserVolume()
            Get
                Return Me.userVolumesField
            End Get
            Set
                Me.userVolumesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Unlike the classes above, LogoutResult is not Partial, so no other source file can add
    ''' members to it. It also declares its own parameterless constructor.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.renvatia.com/")>  _
    Public Class LogoutResult
        
        Private errorMessageField As String
        
        ''' <summary>
        ''' LoggedOut is False until set, so an absent element reads as not logged out.
        ''' </summary>
        Private loggedOutField As Boolean
        
        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to create this object. Keeping it
        ''' explicit means that adding a constructor with parameters later will not remove it. The
        ''' classes above rely on the implicit constructor, which would disappear in that case.
        ''' </summary>
        Public Sub New()
            ' MyBase.New() runs Object's constructor only. ErrorMessage keeps its default of
            ' Nothing and LoggedOut keeps False.
            MyBase.New()
        End Sub
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property LoggedOut() As Boolean
            Get
                Return Me.loggedOutField
            End Get
            Set
                Me.loggedOutField = value
            End Set
        End Property
    End Class

End Namespace
