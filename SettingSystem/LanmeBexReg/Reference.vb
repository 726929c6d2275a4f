' Holds the completion-event arguments and handler delegates for asynchronous calls of a web
' service client in namespace LanmeBexReg. Whatever completes a call builds one of these classes
' from the raw results array, the error, the cancel flag and the user state, then raises the event
' whose delegate takes that class. The base AsyncCompletedEventArgs keeps the last three, and each
' class keeps the array. A handler reads Result, which first rethrows any failure or cancellation
' and only then casts the first array element to String. All eight classes follow this same shape
' and differ only in name and, for three of them, in the attributes they carry.
Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LanmeBexReg
    
    ''' <summary>
    ''' Carries the outcome of a SAVERECORDCONTACT call. DebuggerStepThrough makes the debugger step
    ''' over its members, and DesignerCategory "code" keeps designers from opening it as a
    ''' component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SAVERECORDCONTACTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response values in the order the completing caller supplied them; Result only ever
        ''' reads index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build one; the base class exposes
        ''' exception, cancelled and userState as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference itself, so a later change to that array by its owner
            ' shows through Result.
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any cast when the call failed or was cancelled. A non-null Error
                ' comes out wrapped in a TargetInvocationException, and Cancelled gives an
                ' InvalidOperationException, so handlers should test Error and Cancelled first or
                ' catch here.
                Me.RaiseExceptionIfNecessary
                ' An array of Nothing throws NullReferenceException and an empty array throws
                ' IndexOutOfRangeException, while a Nothing element simply returns Nothing. For
                ' example, results {"OK"} with no error and no cancel yields "OK".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' As with the contact-record arguments, only the first element is ever read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a cancelled SendEmails call throws here even when results
                ' already holds a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSettingFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response of a GetSettingFile call; like the others, it has no setter and cannot be
        ''' replaced after construction.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: with Error set to a timeout exception and results set to Nothing,
                ' Result throws TargetInvocationException at this line, so the Nothing array is
                ' never indexed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailsActivetionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot convention for the activation e-mail call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The element is converted with Visual Basic's CType, so a value that is not a
                ' String goes through the runtime's string conversion instead of a plain cast.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateInformationCRMCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result store for UpdateInformationCRM, read only through the property below.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' UserState stays readable without this check, so handlers can match the call to
                ' its request even after a failure.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    Public Class SelectCustomerPassCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike the five classes above, this one carries no attributes, so the debugger steps
        ''' into its constructor and Result getter.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure and cancel checks behave exactly as in the attributed classes, because
                ' they live in the shared base class.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    Public Class SelectInformationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Also without attributes; it holds the SelectInformation response.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When Error is set, this throws before results is touched, so a failed call may
                ' pass Nothing for the array safely.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    Public Class UpdateInformationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The last of the three classes with no attributes; its array comes from the
        ''' UpdateInformation call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Each read repeats the check and the cast, so handlers that read Result more than
                ' once get the same value or the same exception every time.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SAVERECORDCONTACTCompletedEventHandler(ByVal sender As Object, ByVal e As SAVERECORDCONTACTCompletedEventArgs)
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SelectCustomerPassCompletedEventHandler(ByVal sender As Object, ByVal e As SelectCustomerPassCompletedEventArgs)
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SelectInformationCompletedEventHandler(ByVal sender As Object, ByVal e As SelectInformationCompletedEventArgs)
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SendEmailsActivetionCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailsActivetionCompletedEventArgs)
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SendEmailsCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailsCompletedEventArgs)
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateInformationCRMCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInformationCRMCompletedEventArgs)
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateInformationCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInformationCompletedEventArgs)
    
    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSettingFileCompletedEventHandler(ByVal sender As Object, ByVal e As GetSettingFileCompletedEventArgs)
    
End Namespace
