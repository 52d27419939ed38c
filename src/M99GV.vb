''' <summary>
''' Holds the program-wide state that the other modules read and write directly. This includes the
''' index and format letter of the value being edited, the rolling frame counter, and the latest
''' oxygen and temperature readings. It also holds the flags that choose how entered values are
''' scaled, the pause switches for the COM monitor, and the EEPROM parameter tables.
''' </summary>
Module M99GV
    Public Flag_EMK_Anzeigen As Boolean
    Public Flag_EMK_Direkt As Boolean
    Public JumperGelesen As String = ""
    ''' <summary>
    ''' Read by ETNeuerWert_EnterPressed_UUU, where S, L or D choose how the edited value becomes a
    ''' Long.
    ''' </summary>
    Public FormatkennzeichnenDesBearbeitetenWertes As Char
    Public IndexDesBearbeitetenWerts As Integer
    ''' <summary>
    ''' Frame counter that SendeBefehl_IPAdr increments and keeps within 0 to 999.
    ''' </summary>
    Public Befehlsnummer As Integer
    Private Const Level_nur_Startbildschirm_0 = 0
    Public ZugriffsLevel As Integer
    Public Logdatei_Path As String
    Public Com_Nr As String


    Public LoggingGrundstellungsfarbe As Color
    Public Gerätekennzeichen1 As String
    Public Gerätekennzeichen2 As String
    Public Restorkennzeichen As String
    Public AnzParPakete As Long = 0
    Public AnzParameter As Integer = 0
    Public AnzParameter_alt As Integer = 0
    Public Const maxIndexU15digital230 As Integer = 1100
    Public Anz_EEPROM_par As Long
    Public Timeoutwartezeit_10sec As Integer = 100
    Public Timer_U15_ist_verbunden As Integer = 0
    ''' <summary>
    ''' Written by the index 0 and 1 branches in both the receive handler and the entry handler.
    ''' </summary>
    Public AktO2Wert As Double = 0
    Public AktTemperatur As Double = 0
    Public Gerätekennzeichen1alt As String = " "
    Public BT_Paketzähler As Integer = -1

    Public BT_Paketzähler_EEPROM As Integer = -1
    Public EEPROM_Freigeben As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so this table is 7 by 1001 and EP holds 1001 entries.
    ''' </summary>
    Public EEPROMArrayU19(0 To 6, 0 To 1000) As String
    Public Gerät_U15Digital230_A As String = "A"
    Public Structure EEPROM_U15Digital230
        Dim PNr As String
        Dim Bez As String
        Dim Wert As String
        Dim Format As String
        Dim Restore As String
        Dim Gruppe As String
    End Structure
    Public EP(0 To 1000) As EEPROM_U15Digital230
    Public EEpromReadStateMaschineU15digital230 As Long = 0
    Public EEpromWriteStateMaschineU15digital230 As Long = 0
    Public ComReadPause As Boolean = False
    ''' <summary>
    ''' When True, outgoing frames are not echoed to the COM monitor.
    ''' </summary>
    Public ComWritePause As Boolean = False
    Public setParameterIdx As Integer
    Public setParameterCount As Integer
End Module
