Imports System.IO
Imports Newtonsoft.Json

''' <summary>
''' Screen texts, read from Language.json beside the executable: one JSON object of key to text.
''' </summary>
Module Language
    Private texts As Dictionary(Of String, String)

    ''' <summary>
    ''' Returns the text for the key, or the key itself where the file has none.
    ''' </summary>
    Public Function GetLangbyKey(key As String) As String
        If texts Is Nothing Then
            Dim file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language.json")
            texts = JsonConvert.DeserializeObject(Of Dictionary(Of String, String))(IO.File.ReadAllText(file))
        End If
        Dim text As String = Nothing
        If texts.TryGetValue(key, text) Then
            Return text
        End If
        Return key
    End Function
End Module
