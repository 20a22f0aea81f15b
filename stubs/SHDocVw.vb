' Stand-in for SHDocVw.InternetExplorer (COM automation of Internet Explorer, used for the licence renewal
' shop in frmLicenseStatus). The shop is not rebuilt: there is no Internet Explorer here, so creating one
' fails and the caller falls back to its default-browser path.
Namespace Global.SHDocVw

    Public Class InternetExplorer
        Public Sub New()
            Throw New PlatformNotSupportedException("Internet Explorer is not available on this system.")
        End Sub

        Public Property Visible As Boolean

        Public Sub Navigate2(ByRef URL As Object, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing,
                             Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
        End Sub
    End Class

End Namespace
