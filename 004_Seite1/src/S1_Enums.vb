'----------------------------------------------------------------------------
' Aufzählungen zu S1_Definitions: Lizenzstufen, Kartenlinien, Hilfeseiten
'----------------------------------------------------------------------------

' Lizenzkategorie (T00_System.T00_Category): 0 Testversion, 1 Lizenzversion
Public Enum MyCategory As Byte
    TESTVERSION = 0
    SCHRIFTSTELLERIN = 1
End Enum

' Programmvarianten je Lizenzkategorie: 0 Test, 1 Lizenz, 2 Plus, 3 All-in
Public Enum ProgramVariant As Byte
    Pen = 0
    Auth = 1
    Pro = 2
    Premium = 3
End Enum

' Linienanfang einer Kartenlinie (T53_StartTyp): 0 ohne, 3 Kreiskontur
Public Enum PenStart As Integer
    Gerade = 0
    Ring = 3
End Enum

' Linienende einer Kartenlinie (T53_EndTyp): 1 Pfeil
Public Enum PenEnd As Integer
    Pfeil = 1
End Enum

' Hilfeseiten (T01_Helptext.T01_ID) der Kalenderdetails
Public Enum HelpFileID_Details2 As Integer
    Jahresübersicht = 42
End Enum
