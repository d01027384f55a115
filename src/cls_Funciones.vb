Namespace Bridge
    Public Class cls_Funciones

        ''' <summary>
        ''' Appends a line to App_Data/LogBanner.txt for a banner click: date and time, page,
        ''' banner and user, separated by tabs.
        ''' </summary>
        Public Sub LogBanner(ByVal Pagina As String, ByVal Banner As String, ByVal Usuario As Long)

            Dim str_Archivo As String = System.Web.HttpContext.Current.Server.MapPath("~/App_Data/LogBanner.txt")

            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(str_Archivo))
            System.IO.File.AppendAllText(str_Archivo, String.Join(vbTab, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), Pagina, Banner, Usuario.ToString()) & System.Environment.NewLine)

        End Sub

    End Class
End Namespace
