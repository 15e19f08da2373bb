' Stand-in for ComponentPro.Licensing.Common.LicenseManager (outside library, not available here).
' Only the members the Updater and Seite 1 call. The maker's licence check can't be had, so no key is
' accepted: the library stays a trial and the callers show their trial warning.
Namespace ComponentPro.Licensing.Common

    Public NotInheritable Class LicenseManager

        ' The key is taken, but none can be verified without the maker's licence check.
        Public Shared Sub SetLicenseKey(ByVal key As String)
        End Sub

        ' No key has been verified: the library is always a trial.
        Public Shared Function IsTrial() As Boolean
            Return True
        End Function

    End Class

End Namespace
