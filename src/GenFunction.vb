Public Class GenFunction

    Public Function ConvertToDate(ByVal text As String, ByRef result As DateTime, ByVal format As String) As Boolean
        Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
    End Function

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

    ' Runs the script in the browser once the page's HTML is in place, on the first load and after
    ' partial postbacks; afterLoad waits for the document to be ready.
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal afterLoad As Boolean)
        If afterLoad Then
            script = "$(function () { " & script & " });"
        End If
        ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, True)
    End Sub

    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal text1 As String, ByVal text2 As String)
        Try
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "Log.txt"), String.Format("{0:yyyy-MM-dd HH:mm:ss} {1}{2}{3}: {4}{2}{5}{2}{6} {7}{2}{2}", _
                DateTime.Now, message, Environment.NewLine, ex.GetType().FullName, ex.Message, ex.StackTrace, text1, text2))
        Catch
        End Try
    End Sub
End Class
