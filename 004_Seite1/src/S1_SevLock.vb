''' <summary>
''' Creates one shared sevSoft.sevLock on the first call to S1_Lock_Init, set to single-system mode
''' with the module's application ID; later calls reuse it. When registration fails with the
''' misstimed-end-date error code, the instance is marked expired.
''' </summary>
Module S1_SevLock

    Public Const DevLicenseKey As String = "YOUR_SEVLOCK_LICENSE_KEY"

    Public Const ApplicatonId As String = "YOUR_APP_ID"   'im Lock Portal eingetragener Name
    Public S1_Lock As sevSoft.sevLock


    Public Sub S1_Lock_Init()
        'sev.Lock initialisieren, laden, nur einmal beim Aufruf vom Schreibtisch nötig
        If S1_Lock Is Nothing Then
            S1_Lock = New sevSoft.sevLock(DevLicenseKey)
            With S1_Lock
                .UserMode = sevSoft.sevLock.sevLockUserMode.Single_System
                .AppId = ApplicatonId
                If Not .IsRegistered Then
                    If .ErrCode = sevSoft.sevLock.sevLockErrCode.MisstimedEndDate Then
                        .Expired = True
                    End If
                End If
            End With


        End If
    End Sub
End Module
