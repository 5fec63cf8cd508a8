''' <summary>
''' Menu settings of the site, read from the appSettings of the same names: ContentMenuType is
''' "Content" or "Catalog", SetupMenuType is "DOT_NET" or "ASP".
''' </summary>
Public Class GlobalVariables

    Public Shared ReadOnly Property ContentMenuType() As String
        Get
            Return Configuration.ConfigurationManager.AppSettings("ContentMenuType")
        End Get
    End Property

    Public Shared ReadOnly Property SetupMenuType() As String
        Get
            Return Configuration.ConfigurationManager.AppSettings("SetupMenuType")
        End Get
    End Property

End Class
