' Plain data classes with no logic of their own: message details, a list of query strings,
' automatic message rules and contacts.
Imports System.ComponentModel.Design
Imports System.Data.SqlClient


Public Class MessageDetailsModel

    Public Property MessageID As Integer
    Public Property KeyWord As String
    Public Property CateName As String
    Public Property CellNumber As String
    Public Property MessageBody As String
    Public Property MessageType As String
    Public Property CreatedDate As DateTime
    Public Property CategoryName As String
    Public Property CategoryType As String
    Public Property CateStatus As String
    Public Property Note As String
    Public Property Var1 As String
    Public Property Var2 As String
    Public Property Var3 As String
    Public Property Var4 As String
    Public Property Var5 As String
End Class
Class MessageLists
    ''' <summary>
    ''' As New creates an empty list for each instance, so QueryList is never Nothing at first and
    ''' items can be added at once.
    ''' </summary>
    Public Property QueryList As New List(Of String)
End Class
Public Class AutoMessageRules
    Public Property RuleName As String
    Public Property KeyWord As String
    Public Property Status As String
    Public Property RuleMessage As String
    ''' <summary>
    ''' Kept as text, unlike the DateTime CreatedDate in MessageDetailsModel, so nothing here parses
    ''' or checks it.
    ''' </summary>
    Public Property CreatedDate As String

End Class
''' <summary>
''' Public fields rather than properties, so property-based data binding does not see them.
''' </summary>
Public Class Contacts
    Public CellNumber As String
    Public Name As String
    Public Category As String
    Public CreatedDate As String
    Public Status As String
    Public CellNote As String

End Class
