' Stand-in for the outside licence component sevSoft.sevLock, which can't be had here.
' Only the members Seite-1 calls (S1_SevLock.vb, S1_SystemFunctions.GetClientInformation).
' Its licence server can't be reached, so this stand-in always refuses: no copy is ever
' registered, no licence data is returned, and the program stays in its trial category.
Namespace sevSoft

    Public Class sevLock

        Public Enum sevLockUserMode
            Single_System = 0
        End Enum

        Public Enum sevLockErrCode
            NotRegistered = 1
            MisstimedEndDate = 2
        End Enum

        Public Enum sevLockUserData
            Data1 = 1
            Data2 = 2
            Data3 = 3
            Data4 = 4
            Data5 = 5
            Data6 = 6
            Data7 = 7
        End Enum

        Public Property UserMode As sevLockUserMode
        Public Property AppId As String = ""
        Public Property Expired As Boolean

        Public Sub New(DevLicenseKey As String)
        End Sub

        ' The licence server can't be asked: the copy is never registered.
        Public ReadOnly Property IsRegistered As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property ErrCode As sevLockErrCode
            Get
                Return sevLockErrCode.NotRegistered
            End Get
        End Property

        ' Licence data only comes with a registration: unregistered, every field is empty.
        Public ReadOnly Property UserData(Index As sevLockUserData) As String
            Get
                Return ""
            End Get
        End Property

        ' Date the program was installed: the creation date of its folder.
        Public ReadOnly Property InstallDate As Date
            Get
                Return IO.Directory.GetCreationTime(AppDomain.CurrentDomain.BaseDirectory).Date
            End Get
        End Property

        ' A stable number for the named drive of this machine (machine name and drive, FNV-1a).
        Public Function VolumeID(Drive As String) As UInteger
            Dim h As UInteger = 2166136261UI
            For Each c As Char In (Environment.MachineName & ":" & Drive.ToUpperInvariant())
                h = CUInt((CULng(h Xor AscW(c)) * 16777619UL) And &HFFFFFFFFUL)
            Next
            Return h
        End Function

    End Class

End Namespace
