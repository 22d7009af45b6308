' Six classes carry the outcome of asynchronous SOAP calls to the completion handler, one class
' per remote operation. Each class keeps the raw object array returned by the call, and its base
' class keeps the error, the cancellation flag and the caller's state. A handler reads Result,
' which first rethrows any recorded failure or cancellation and only then casts the first array
' element. Five classes give a ResponseService answer; the login-validation class gives a String.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.beltavo.apisoap
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertCampaignActivityAssetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's return values as untyped objects; only index 0 is ever read, so a
        ''' successful call must supply at least one element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class records the error, the cancellation flag and the user state; Result
            ' later checks the first two.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseService
            Get
                ' If Error is set, this throws a TargetInvocationException that wraps it; if the
                ' call was cancelled, it throws an InvalidOperationException. Either way the
                ' results array is not read.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off the cast is checked only at run time, so an element of
                ' another type throws InvalidCastException, and an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateAssetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside this assembly can create these arguments; handlers just
        ''' receive them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseService
            Get
                ' The same guard as the other classes: a failed or cancelled call throws here,
                ' before the results are read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateCampaignCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The constructor follows the same shape in all six classes: the array comes first,
        ''' followed by the three values for the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseService
            Get
                ' The error and cancellation check must come before the index, so that a failure
                ' raises the original error and not an unrelated cast or index exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateCampaignActivityAssetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' A caller that treats a missing answer as success should still pass a one-element array,
        ''' because Result always reads index 0.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseService
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertCampaignCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array as received; nothing here checks its length or its contents.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseService
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class loginValidationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' This class differs from the other five only in its result type: it returns the raw
        ''' String answer, not a ResponseService.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CStr converts the element loosely under Option Strict Off, so a value that is
                ' not a String may be converted instead of rejected.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class
    
End Namespace
