Imports TELTANORSystem.Databases.GLDSYS

''' <summary>
''' The signed-on user's rights for each program, loaded at start-up by EntryPoint.GetUserSecurity
''' from the USERSEC records. Until then every flag is blank, so every right reads as denied.
''' </summary>
Module UserSecurity

    Friend ARS010 As New USERSEC
    Friend ARS011 As New USERSEC
    Friend ARS020 As New USERSEC
    Friend ARS021 As New USERSEC

End Module
