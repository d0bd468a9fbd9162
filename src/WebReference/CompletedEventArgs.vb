Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebReference
    
    ''' <summary>
    ''' Handed to the completion handler of the background ListUserVolumes call. Result is usable
    ''' only when Error is Nothing and Cancelled is False. Every other CompletedEventArgs class in
    ''' this file follows the same pattern and differs only in its result type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListUserVolumesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The values returned by the call, in order. Index 0 is the method's return value. The
        ''' array is held by reference, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these; a handler in another assembly can
        ''' only receive them. The results array may be empty or Nothing when the call failed or was
        ''' cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps userState, the token passed when the call started. A handler
            ' running several calls at once tells them apart by UserState.
            MyBase.New(exception, cancelled, userState)
            ' No length or type check happens here, so any array is accepted. An empty array shows
            ' up later as IndexOutOfRangeException, and a Nothing array as NullReferenceException,
            ' and both only when Result is read after the guard passes.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Nothing is cached. Each read re-runs the guard and the cast, so a failed call throws on
        ''' every read, while Error, Cancelled and UserState can be read any number of times without
        ''' throwing.
        ''' </summary>
        Public ReadOnly Property Result() As ListUserVolumesResult
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed. It must stay ahead of the
                ' index below, so a failed call never reaches results(0). Handlers should test
                ' Error and Cancelled before reading Result, or catch these exceptions.
                Me.RaiseExceptionIfNecessary
                ' CType of a Nothing element gives Nothing, so a null reply comes back as Nothing
                ' rather than throwing. An element of any other type throws InvalidCastException.
                Return CType(Me.results(0),ListUserVolumesResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply whose slot 0 is read as ListItemsResult. DesignerCategory("code") makes the
    ''' IDE open this file as plain code rather than in a component designer, and
    ''' DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is the only slot any member here reads. Later slots, if present, are kept but
        ''' never exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The argument order differs from the base constructor: results comes first and is kept
        ''' here, and the other three go straight to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' On a successful call whose slot 0 is Nothing this returns Nothing, so callers should
        ''' null-check before using its members.
        ''' </summary>
        Public ReadOnly Property Result() As ListItemsResult
            Get
                ' Same guard order as ListUserVolumes: the check must run before results(0) is
                ' touched.
                Me.RaiseExceptionIfNecessary
                ' For example, a reply array {r} with r a ListItemsResult gives r itself, and
                ' {Nothing} gives Nothing.
                Return CType(Me.results(0),ListItemsResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as RenameItemResult from slot 0. It keeps no record of which item was
    ''' renamed, so a handler matches the reply to its request only through UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenameItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RenameItemResult
            Get
                ' Once Error is set this throws even if slot 0 also holds a value, so a partial
                ' reply is never exposed through Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RenameItemResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as DeleteItemsResult. Slot 0 holds one result object for the whole call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DeleteItemsResult
            Get
                ' If both Error and Cancelled are set, the error check runs first, so the handler
                ' sees TargetInvocationException, not InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DeleteItemsResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as CutItemsResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CutItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns CutItemsResult. The cut call has its own result type, separate from paste.
        ''' </summary>
        Public ReadOnly Property Result() As CutItemsResult
            Get
                ' A cancelled cut throws InvalidOperationException here. A handler that goes on to
                ' paste should stop on that rather than paste with no cut result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CutItemsResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as CopyItemsResult. Copy has its own result type, so a variable typed for
    ''' the cut or paste result cannot hold it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CopyItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast does not copy the object, so every read returns the same instance, and changes
        ''' a handler makes to it are seen by later reads.
        ''' </summary>
        Public ReadOnly Property Result() As CopyItemsResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CopyItemsResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as PasteResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PasteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Paste is a separate call, so a cut-then-paste sequence gives two completions to handle
        ''' in order.
        ''' </summary>
        Public ReadOnly Property Result() As PasteResult
            Get
                ' Each completion carries its own Error and Cancelled, so a failed cut does not
                ' make this throw. Only the paste call's own state decides.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PasteResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as AppendChunkResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AppendChunkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' AppendChunk and AppendChunkGZip both yield AppendChunkResult, so one handler body can
        ''' serve both upload paths.
        ''' </summary>
        Public ReadOnly Property Result() As AppendChunkResult
            Get
                ' On a failed chunk this throws, so an upload loop that reads Result without
                ' checking Error stops at the first failing chunk instead of sending the next.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AppendChunkResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as ItemPropertiesResult. This is a separate class from the
    ''' ItemAdvPropertiesResult that the advanced-properties call returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ItemPropertiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The guard runs first, so a cancelled lookup never yields a stale or empty properties
        ''' object.
        ''' </summary>
        Public ReadOnly Property Result() As ItemPropertiesResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ItemPropertiesResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as ItemAdvPropertiesResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ItemAdvancedPropertiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The result type name is shortened to ItemAdvPropertiesResult while this class spells
        ''' Advanced in full, so search for the short form when tracing its fields.
        ''' </summary>
        Public ReadOnly Property Result() As ItemAdvPropertiesResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ItemAdvPropertiesResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as ItemImageResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ItemThumbnailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The thumbnail call returns ItemImageResult, the same type as ItemImage. Results from the
        ''' two calls cannot be told apart by type alone; use UserState to tell which request
        ''' finished.
        ''' </summary>
        Public ReadOnly Property Result() As ItemImageResult
            Get
                ' The guard order matches every other wrapper here: the base-class check runs
                ' before slot 0 is indexed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ItemImageResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as ItemImageResult, the same type the thumbnail wrapper returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ItemImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same result type as ItemThumbnail; see there.
        ''' </summary>
        Public ReadOnly Property Result() As ItemImageResult
            Get
                ' A handler shared by both image calls can use one ItemImageResult variable, but
                ' must not assume which call produced it.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ItemImageResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as DocIndexingResult. The type name drops the Request prefix that the
    ''' class name carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RequestDocIndexingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The returned object describes the indexing request's reply as the server sent it.
        ''' Nothing here waits for or checks the indexing itself.
        ''' </summary>
        Public ReadOnly Property Result() As DocIndexingResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DocIndexingResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as SendElinkResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendItemsELinkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' SendItemsELink and SendDropboxLink share SendElinkResult, so code reading one can read
        ''' the other.
        ''' </summary>
        Public ReadOnly Property Result() As SendElinkResult
            Get
                ' A send that failed on the network throws here instead of returning a result, so
                ' a handler that only inspects the result object never sees transport faults.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SendElinkResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as ClientGetAddInVersionResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClientGetAddInVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A Nothing slot 0 comes back as Nothing, so a version check reading this should treat
        ''' Nothing as unknown rather than as a match.
        ''' </summary>
        Public ReadOnly Property Result() As ClientGetAddInVersionResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ClientGetAddInVersionResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as ClientGetUploadPathResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClientGetUploadPathCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' An upload that needs this path should wait for this completion, and check Error and
        ''' Cancelled, before starting its chunk calls.
        ''' </summary>
        Public ReadOnly Property Result() As ClientGetUploadPathResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ClientGetUploadPathResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as GetELinkDefaultsResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetELinkDefaultsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Cancelled and failed calls throw here, so a form that fills its fields from these
        ''' defaults should handle that case before reading.
        ''' </summary>
        Public ReadOnly Property Result() As GetELinkDefaultsResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetELinkDefaultsResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as SendElinkResult, the same type the items-link wrapper returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendDropboxLinkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Shares SendElinkResult with SendItemsELink even though the call name differs.
        ''' </summary>
        Public ReadOnly Property Result() As SendElinkResult
            Get
                ' A handler shared with the items-link call cannot tell the two replies apart from
                ' this value alone.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SendElinkResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as GetDropBoxDefaultsResult. Its capital B differs from SendDropboxLink,
    ''' which VB treats the same but a case-sensitive text search does not.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDropBoxDefaultsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same guard-then-cast order. A Nothing slot 0 gives Nothing rather than an empty defaults
        ''' object.
        ''' </summary>
        Public ReadOnly Property Result() As GetDropBoxDefaultsResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetDropBoxDefaultsResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as GetClientAppInfoResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetClientAppInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The guard throws before any cast, so an InvalidCastException from this getter always
        ''' means a successful reply of the wrong type.
        ''' </summary>
        Public ReadOnly Property Result() As GetClientAppInfoResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetClientAppInfoResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as AppendChunkResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AppendChunkGZipCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same result type as AppendChunk. Only the call differs, not the shape of the reply.
        ''' </summary>
        Public ReadOnly Property Result() As AppendChunkResult
            Get
                ' No decompression or other processing happens here. The object in slot 0 is
                ' returned as it stands.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AppendChunkResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as UserAddResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Cancelled or failed adds throw here, so a caller cannot take a missing result to mean
        ''' the user already exists.
        ''' </summary>
        Public ReadOnly Property Result() As UserAddResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UserAddResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as GroupShareAddResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GroupShareAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The guard runs before the index, so a failed share-add never reads from a short or
        ''' missing reply array.
        ''' </summary>
        Public ReadOnly Property Result() As GroupShareAddResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GroupShareAddResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as SendElinkListResult from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendItemsELinkWithDefaultsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns SendElinkListResult, not SendElinkResult, unlike the two single-send calls. A
        ''' handler written for those will not fit here.
        ''' </summary>
        Public ReadOnly Property Result() As SendElinkListResult
            Get
                ' The cast targets the list result type, so an element of the single-send type
                ' here would throw InvalidCastException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SendElinkListResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as FilePropertiesResult, a type distinct from ItemPropertiesResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FilePropertiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Every read repeats the guard and cast, so holding the returned object in a local avoids
        ''' repeated checks inside a loop.
        ''' </summary>
        Public ReadOnly Property Result() As FilePropertiesResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FilePropertiesResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a reply read as LoginResult from slot 0. Only the result is kept, so any other value
    ''' the sign-in call returns is not exposed through this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AccountLoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The result type is LoginResult, not a type named after AccountLogin. Search for
        ''' LoginResult when tracing how sign-in replies are read.
        ''' </summary>
        Public ReadOnly Property Result() As LoginResult
            Get
                ' Cancellation throws InvalidOperationException here, which a handler should treat
                ' as "no answer" rather than as a failed sign-in.
                Me.RaiseExceptionIfNecessary
                ' As in every wrapper here, reading Result after a failed sign-in throws instead
                ' of returning Nothing. Check Error first so a network fault is not mistaken for
                ' rejected credentials.
                Return CType(Me.results(0),LoginResult)
            End Get
        End Property
    End Class
    
End Namespace
