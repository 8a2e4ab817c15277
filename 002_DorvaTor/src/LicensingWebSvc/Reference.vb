Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LicensingWebSvc
    
    ''' <summary>
    ''' Data carrier for licence records. XmlSerializer matches elements by public property name
    ''' within the namespace set on XmlTypeAttribute, so renaming a property or changing that
    ''' namespace stops it matching the service's data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.832"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.torsavex.com/")>  _
    Public Class LicensedUser
        
        Private idField As String
        
        Private purchaseIDField As String
        
        Private runningNoField As String
        
        ''' <summary>
        ''' The purchase date travels as plain text and is never parsed here, so callers own any
        ''' date or culture conversion.
        ''' </summary>
        Private purchaseDateField As String
        
        Private productIDField As String
        
        Private languageIDField As String
        
        ''' <summary>
        ''' Quantity is the only non-string field; if the element is missing on deserialization it
        ''' stays 0 rather than Nothing.
        ''' </summary>
        Private quantityField As Integer
        
        Private registeredNameField As String
        
        Private additional1Field As String
        
        Private additional2Field As String
        
        Private resellerField As String
        
        Private lastNameField As String
        
        Private firstNameField As String
        
        Private companyField As String
        
        Private emailField As String
        
        Private phoneField As String
        
        Private faxField As String
        
        Private streetField As String
        
        Private zipField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private countryField As String
        
        Private regKeyField As String
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property PurchaseID() As String
            Get
                Return Me.purchaseIDField
            End Get
            Set
                Me.purchaseIDField = value
            End Set
        End Property
        
        Public Property RunningNo() As String
            Get
                Return Me.runningNoField
            End Get
            Set
                Me.runningNoField = value
            End Set
        End Property
        
        Public Property PurchaseDate() As String
            Get
                Return Me.purchaseDateField
            End Get
            Set
                Me.purchaseDateField = value
            End Set
        End Property
        
        Public Property ProductID() As String
            Get
                Return Me.productIDField
            End Get
            Set
                Me.productIDField = value
            End Set
        End Property
        
        Public Property LanguageID() As String
            Get
                Return Me.languageIDField
            End Get
            Set
                Me.languageIDField = value
            End Set
        End Property
        
        Public Property Quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        Public Property RegisteredName() As String
            Get
                Return Me.registeredNameField
            End Get
            Set
                Me.registeredNameField = value
            End Set
        End Property
        
        Public Property Additional1() As String
            Get
                Return Me.additional1Field
            End Get
            Set
                Me.additional1Field = value
            End Set
        End Property
        
        Public Property Additional2() As String
            Get
                Return Me.additional2Field
            End Get
            Set
                Me.additional2Field = value
            End Set
        End Property
        
        Public Property Reseller() As String
            Get
                Return Me.resellerField
            End Get
            Set
                Me.resellerField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        Public Property Street() As String
            Get
                Return Me.streetField
            End Get
            Set
                Me.streetField = value
            End Set
        End Property
        
        Public Property Zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        Public Property RegKey() As String
            Get
                Return Me.regKeyField
            End Get
            Set
                Me.regKeyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of an asynchronous GetLicenseKey call. The return value sits at index 0 of the
    ''' results array that the call hands over.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLicenseKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as passed, not copied.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' This check must come before the index is read. It rethrows the call's failure,
                ' or reports cancellation, so a caller never gets a value from a call that did not
                ' succeed.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element stays Nothing, and a non-string element raises
                ' InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as above, except the result at index 0 is read as an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyLicenseKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The element is converted to Integer here, not cast as a string.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerateLicenseFileTextCompletedEventArgs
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
    ''' Handlers get the typed event args, so Result can be read without casting, but only after
    ''' checking Error and Cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetLicenseKeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetLicenseKeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub VerifyLicenseKeyCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyLicenseKeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GenerateLicenseFileTextCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateLicenseFileTextCompletedEventArgs)
    
End Namespace
