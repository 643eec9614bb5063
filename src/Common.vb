Namespace Passwordstate
    ''' <summary>
    ''' Splices the BodyFontFamily and BodyFontSize app settings unescaped into one inline style
    ''' rule; a missing key leaves its value empty.
    ''' </summary>
    Public Class Common
        Public Shared Function ReturnCSSStyling() As String
            Dim settings = System.Web.Configuration.WebConfigurationManager.AppSettings
            Return "<style type=""text/css"">body { font-family: " & settings("BodyFontFamily") & "; font-size: " & settings("BodyFontSize") & "; }</style>"
        End Function
    End Class
End Namespace
