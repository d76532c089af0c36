' Defines the completion argument types and handler delegates for seven operations that each
' deliver one string through a Completed event. Each args class passes the error, cancellation
' flag and caller token to AsyncCompletedEventArgs and keeps the raw result array for its Result
' property. Reading Result first rethrows any recorded failure or cancellation, and only then
' converts the first array element to String. The seven classes differ only in name, so their
' behaviour matches one to one.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.velnemex.www
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this class's members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetContactUsURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array is stored as passed to the constructor, and only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Being Friend, this constructor can only be called from within the same assembly, so
        ''' outside code receives these objects but cannot build them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps these three values and exposes them as Error, Cancelled and
            ' UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException wrapping Error when Error is set, otherwise
                ' InvalidOperationException when Cancelled is true. A failed or cancelled call
                ' therefore never reaches the array read below.
                Me.RaiseExceptionIfNecessary
                ' If element 0 is Nothing, the cast returns Nothing. A null or empty array throws
                ' on this indexing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as GetContactUsURLCompletedEventArgs; only the type name differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetCurrentVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: with results holding one string "x", Error Nothing and Cancelled
                ' False, Result returns "x". With Cancelled True, the getter throws before the
                ' array is touched.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFaceBookURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each of the seven classes holds its own copy of this logic rather than sharing a common base
    ''' beyond AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetgExploreDownloadURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetHelpAndSupportURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetKindleHelpURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetReleaseNotesURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' In every class here this check stays ahead of the index. A cancelled call
                ' carrying a null array then raises InvalidOperationException rather than
                ' NullReferenceException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The handlers the proxy's Completed events are declared with.
    ''' </summary>
    Public Delegate Sub GetContactUsURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetContactUsURLCompletedEventArgs)
    ''' <summary>
    ''' Handlers with these signatures get the raising object as sender. Reading e.Result inside the
    ''' handler is where a stored error or cancellation surfaces as an exception.
    ''' </summary>
    Public Delegate Sub GetCurrentVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentVersionCompletedEventArgs)
    Public Delegate Sub GetFaceBookURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetFaceBookURLCompletedEventArgs)
    Public Delegate Sub GetgExploreDownloadURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetgExploreDownloadURLCompletedEventArgs)
    Public Delegate Sub GetHelpAndSupportURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetHelpAndSupportURLCompletedEventArgs)
    Public Delegate Sub GetKindleHelpURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetKindleHelpURLCompletedEventArgs)
    ''' <summary>
    ''' Like the delegates above it, this one pairs with the args class sharing its name prefix.
    ''' </summary>
    Public Delegate Sub GetReleaseNotesURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetReleaseNotesURLCompletedEventArgs)
    
End Namespace
