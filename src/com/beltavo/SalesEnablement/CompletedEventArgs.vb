' Carries the outcome of asynchronous calls to event handlers. Each class extends
' AsyncCompletedEventArgs, keeps the object array it was handed, and exposes that array's first
' element through a strongly typed Result property. The Friend constructors mean only code in this
' assembly builds these objects. That code passes the results array along with any error, the
' cancellation flag and the caller's user state. Reading Result checks the base class state first,
' so a handler that wants to avoid an exception should test Error or Cancelled before reading
' Result. Eight classes yield a ResponseService; the others yield one MarketingAutomation or
' EmailTemplateMergeResult, or an array of a specific type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.beltavo.SalesEnablement
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertReminderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the caller's array itself, not a copy, and index 0 is read only when Result is
        ''' accessed, so later changes to that same array show up in Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The Friend constructor keeps creation inside this assembly; exception, cancelled and
        ''' userState go to the base class, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base is set up first because RaiseExceptionIfNecessary in Result depends on the
            ' Error and Cancelled values it stores.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                ' Throws a TargetInvocationException wrapping Error when Error is set, or an
                ' InvalidOperationException when Cancelled is True; only a completed, error-free
                ' call reaches the cast below.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is used; a Nothing or empty results array throws here
                ' instead of returning Nothing, while a Nothing first element simply yields
                ' Nothing.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as in the reminder class; the array is shared with the caller, not copied.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState are readable by the handler even when Result cannot
            ' be read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                ' On a cancelled call this throws even if index 0 holds a value, so the stored
                ' value is unreachable through Result.
                Me.RaiseExceptionIfNecessary
                ' If index 0 holds an object that is not a ResponseService, this cast raises an
                ' InvalidCastException at read time, not at construction.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertEmailWithBodyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                ' Example: with results = {r}, Error Nothing and Cancelled False, Result returns
                ' r; with the same array and Cancelled True it throws before r is touched.
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the check and the cast, so reading Result twice returns the
                ' same reference as long as the array is unchanged.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMAPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The first element of this array is expected to be a MarketingAutomation, not a
        ''' ResponseService.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MarketingAutomation
            Get
                ' An error recorded at completion is rethrown on every read of Result, not just
                ' the first.
                Me.RaiseExceptionIfNecessary
                ' Casts to MarketingAutomation; any other element type at index 0 fails with
                ' InvalidCastException.
                Return CType(Me.results(0),MarketingAutomation)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertLeadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No check is made on the array here; a missing or empty array surfaces only when
            ' Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                Me.RaiseExceptionIfNecessary
                ' Extra elements past index 0 are never read.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertMAPListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                ' Cancellation takes precedence over the stored value: Cancelled True always ends
                ' in an exception here.
                Me.RaiseExceptionIfNecessary
                ' Returns the ResponseService reference from the array, so the handler and the
                ' array share one object.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertCRMActivityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                ' The check uses only the base state; the contents of results play no part in it.
                Me.RaiseExceptionIfNecessary
                ' A Nothing at index 0 passes the cast and returns Nothing, so callers should
                ' allow for that.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getEmailTemplatesMergeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EmailTemplateMergeResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts to EmailTemplateMergeResult, a single object rather than an array.
                Return CType(Me.results(0),EmailTemplateMergeResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getTimeZonesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RegionsTimeZones()
            Get
                ' Reading Result inside a handler for a failed call throws, so the handler should
                ' test Error first.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored RegionsTimeZones array itself, so edits to it are visible to
                ' any other holder; a zero-length array is a valid empty result.
                Return CType(Me.results(0),RegionsTimeZones())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getSalesCampaignsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SalesCampaign()
            Get
                Me.RaiseExceptionIfNecessary
                ' The SalesCampaign array is returned without copying; index 0 of results must
                ' hold the whole array, not a single SalesCampaign.
                Return CType(Me.results(0),SalesCampaign())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getEmailTemplatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EmailTemplate()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {templates} where templates has three EmailTemplate items
                ' gives Result.Length = 3.
                Return CType(Me.results(0),EmailTemplate())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAssetsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Asset()
            Get
                Me.RaiseExceptionIfNecessary
                ' An Asset array; a Nothing at index 0 comes back as Nothing rather than as an
                ' empty array.
                Return CType(Me.results(0),Asset())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class quickSalesCampaignCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                ' As with the other classes, reading Result after a failure throws rather than
                ' returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' Yields a ResponseService; Result shows no value until both checks above pass.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCampaignFromLibraryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The stored array is used at read time, not at construction, so index 0 is checked
            ' only on first access.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseService
            Get
                Me.RaiseExceptionIfNecessary
                ' Same cast as the other ResponseService classes; a wrong element type at index 0
                ' fails only here.
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
End Namespace
