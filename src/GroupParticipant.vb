' Declares a plain data class of three public read-write strings, with no behavior or validation.
Imports System.Data.SqlClient
Imports Microsoft.Web.WebView2.WinForms
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Sheets.v4
Imports Google.Apis.Sheets.v4.Data
Imports Google.Apis.Util.Store
Imports Newtonsoft.Json
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class GroupParticipant
    ''' <summary>
    ''' Each property stays Nothing until a caller assigns it.
    ''' </summary>
    Public Property _serialized As String
    Public Property server As String
    Public Property user As String
End Class
