' Holds the program's global state in one module: constants, record layouts for players, teams,
' the schedule and game logs, the shared arrays built from them, and the form variables used to
' move between screens. Nothing here runs logic; routines such as Rnd_ivent and MesInit fill these
' fields and other code reads them, so every field is shared across all forms. Fixed-size arrays
' are allocated when the module initializes, while arrays declared without a bound stay Nothing
' until some routine ReDims or assigns them.
Option Explicit On

Module MainInc

    Public Const GameTitle = "BaseBall Simulation Ver0.003"
    Public Const FileStr = ""
    Public Const MainSysYear As Integer = 2008

    Public SysCls As New SystemClass

    Structure Kn_Data

        Dim KnName As String
        Dim KnData1 As Integer
        Dim KnData2 As Integer
        Dim KnData3 As Integer
        Dim KnData4 As Integer
        Dim KnData5 As Integer

    End Structure


    Structure Sc_Data

        Dim ScName As String
        Dim KnName As String
        Dim MnName1 As String
        Dim MnName2 As String
        Dim MnName3 As String
        Dim ScData1 As Integer
        Dim ScData2 As Integer
        Dim ScData3 As Integer
        Dim ScData4 As Integer
        Dim ScData5 As Integer

    End Structure


    Public UserTeamID As Integer

    Structure stats

        Dim para1 As Short
        Dim para2 As Short
        Dim oara3 As Short

    End Structure

    Structure Team_Info

        Dim Tiku As Integer
        Dim Team As Integer

    End Structure

    ''' <summary>
    ''' Six unsized Team_Info arrays; as arrays inside a structure they start as Nothing and each
    ''' must be ReDim'd before indexing.
    ''' </summary>
    Structure Summer_Game_Result_Nomal

        Dim Team1() As Team_Info
        Dim Team2() As Team_Info
        Dim Team3() As Team_Info
        Dim Team4() As Team_Info
        Dim Team5() As Team_Info
        Dim Team6() As Team_Info

    End Structure


    ''' <summary>
    ''' Every field is a Byte, so each value must fit 0 to 255; with default integer overflow
    ''' checking, assigning a larger result raises OverflowException.
    ''' </summary>
    Structure Player_K_Data

        Dim tousyusensu As Byte
        Dim dagekisensu As Byte
        Dim souruisensu As Byte
        Dim gidasensu As Byte
        Dim syubisensu As Byte
        Dim syubitousyu As Byte
        Dim syubihosyu As Byte
        Dim syubiitirui As Byte
        Dim syubinirui As Byte
        Dim syubisyoto As Byte
        Dim syubisanrui As Byte
        Dim syubigaiya As Byte
        Dim yaruki As Byte
        Dim puresya As Byte
        Dim kityo As Byte
        Dim sinrai As Byte
        Dim kega As Byte
        Dim tyousi As Byte
        Dim yobi1 As Byte
        Dim yobi2 As Byte
        Dim yobi3 As Byte
        Dim yobi4 As Byte
        Dim yobi5 As Byte
        Dim yobi6 As Byte
        Dim yobi7 As Byte
        Dim yobi8 As Byte
        Dim yobi9 As Byte
        Dim yobi10 As Byte
        Dim yobi11 As Byte
        Dim yobi12 As Byte
        Dim yobi13 As Byte
        Dim yobi14 As Byte
        Dim yobi15 As Byte
        Dim yobi16 As Byte
        Dim yobi17 As Byte
        Dim yobi18 As Byte
        Dim yobi19 As Byte
        Dim yobi20 As Byte
        Dim yobi21 As Byte
        Dim yobi22 As Byte
        Dim yobi23 As Byte
        Dim yobi24 As Byte
        Dim yobi25 As Byte
        Dim yobi26 As Byte
        Dim yobi27 As Byte
        Dim yobi28 As Byte
        Dim yobi29 As Byte
        Dim yobi30 As Byte
        Dim yobi31 As Byte
        Dim yobi32 As Byte

    End Structure


    ''' <summary>
    ''' The same 0 to 255 limit applies to every field here and in Player_B_data.
    ''' </summary>
    Structure Player_P_data

        Dim kikiude As Byte
        Dim nagekata As Byte
        Dim type As Byte
        Dim kyusoku As Byte
        Dim henkatyoku As Byte
        Dim henkasura As Byte
        Dim henkakabu As Byte
        Dim henkasyu As Byte
        Dim henkasin As Byte
        Dim henkafo As Byte
        Dim seikyu As Byte
        Dim kyusitu As Byte
        Dim kire As Byte
        Dim utare As Byte
        Dim utase As Byte
        Dim pesu As Byte
        Dim gmake As Byte
        Dim kensei As Byte
        Dim sutamina As Byte
        Dim kaihuku As Byte
        Dim tousisuu As Byte
        Dim toujisseki As Byte
        Dim henkacdtyoku As Byte
        Dim henkacdsura As Byte
        Dim henkacdkabu As Byte
        Dim henkacdsyu As Byte
        Dim henkacdsin As Byte
        Dim henkacdfo As Byte
        Dim henkasptyoku As Byte
        Dim henkaspsura As Byte
        Dim henkaspkabu As Byte
        Dim henkaspsyu As Byte
        Dim henkaspsin As Byte
        Dim henkaspfo As Byte
        Dim yobi1 As Byte
        Dim yobi2 As Byte
        Dim yobi3 As Byte
        Dim yobi4 As Byte
        Dim yobi5 As Byte
        Dim yobi6 As Byte
        Dim yobi7 As Byte
        Dim yobi8 As Byte
        Dim yobi9 As Byte
        Dim yobi10 As Byte
        Dim yobi11 As Byte
        Dim yobi12 As Byte
        Dim yobi13 As Byte
        Dim yobi14 As Byte
        Dim yobi15 As Byte
        Dim yobi16 As Byte

    End Structure


    Structure Player_B_data

        Dim kikiude As Byte
        Dim fomu As Byte
        Dim type As Byte
        Dim kata As Byte
        Dim souryoku As Byte
        Dim senkyu As Byte
        Dim kouda As Byte
        Dim tyouda As Byte
        Dim banto As Byte
        Dim gisei As Byte
        Dim taihidari As Byte
        Dim jisseki As Byte
        Dim sutamina As Byte
        Dim dasisu As Byte
        Dim crido As Byte
        Dim cridotype As Byte
        Dim tokui As Byte
        Dim nigate As Byte
        Dim tyokyu As Byte
        Dim tourui As Byte
        Dim gida As Byte
        Dim dageki As Byte
        Dim syubi As Byte
        Dim beran As Byte
        Dim kontororu As Byte

        Dim yobi1 As Byte
        Dim yobi2 As Byte
        Dim yobi3 As Byte
        Dim yobi4 As Byte
        Dim yobi5 As Byte
        Dim yobi6 As Byte
        Dim yobi7 As Byte
        Dim yobi8 As Byte
        Dim yobi9 As Byte
        Dim yobi10 As Byte
        Dim yobi11 As Byte
        Dim yobi12 As Byte
        Dim yobi13 As Byte
        Dim yobi14 As Byte
        Dim yobi15 As Byte
        Dim yobi16 As Byte
        Dim yobi17 As Byte
        Dim yobi18 As Byte
        Dim yobi19 As Byte
        Dim yobi20 As Byte
        Dim yobi21 As Byte
        Dim yobi22 As Byte
        Dim yobi23 As Byte
        Dim yobi24 As Byte
        Dim yobi25 As Byte
    End Structure

    Structure PlayerData

        Dim PlayerDataA As Integer
        Dim PlayerDataB As Integer
        Dim PlayerDataC As Integer
        Dim PlayerExpA As Integer
        Dim PlayerExpB As Integer
        Dim PlayerExpC As Integer

    End Structure

    Structure Play_Stats_Save

        ''' <summary>
        ''' Declared with no As clause, so it is typed Object and can hold any value.
        ''' </summary>
        Dim Play_Date
        Dim Stats1 As Integer
        Dim Stats2 As Integer
        Dim Stats3 As Integer
        Dim Stats4 As Integer
        Dim Stats5 As Integer
        Dim Stats6 As Integer
        Dim Stats7 As Integer
        Dim Stats8 As Integer
        Dim Stats9 As Integer
        Dim Stats10 As Integer

    End Structure

    ''' <summary>
    ''' Structures are value types, so copying an element of Player into a local copies the three
    ''' nested Byte records, and changes to that copy do not reach the array; PlayStatsSave stays
    ''' Nothing until ReDim'd.
    ''' </summary>
    Structure player_data

        Dim NameID1 As Integer
        Dim NameID2 As Integer
        Dim Pdata As Player_P_data
        Dim Bdata As Player_B_data
        Dim Kdata As Player_K_Data
        Dim PlayStatsSave() As Play_Stats_Save

    End Structure

    Structure Game_Result

        Dim Result() As Byte

    End Structure

    ''' <summary>
    ''' VB array bounds are inclusive, so each of these buffers holds 18001 bytes and each team
    ''' array 61; the summer and spring sets have identical sizes.
    ''' </summary>
    Public SummerGameMake(18000) As Byte
    Public SummerGameData(18000) As Byte
    Public SummerGameTeam(60) As Byte

    Public SpringGameMake(18000) As Byte
    Public SpringGameData(18000) As Byte
    Public SpringGameTeam(60) As Byte

    ''' <summary>
    ''' 8000001 bytes are allocated when the module initializes.
    ''' </summary>
    Public SystemData(8000000) As Byte
    ''' <summary>
    ''' One shared Random instance; new instances created in quick succession can take the same
    ''' clock seed and repeat sequences, which a single generator avoids.
    ''' </summary>
    Public generator As New Random
    ''' <summary>
    ''' 56 result slots, each with its own unsized Result byte array; Player below holds 61 records.
    ''' </summary>
    Public GameResult(55) As Game_Result
    Public Player(60) As player_data
    Public NenFlag As Integer
    Public DefMony As Integer
    Public TotalWin As Integer
    Public TotalLose As Integer
    Public TotalDorw As Integer
    Public NowWin As Integer
    Public NowLose As Integer
    Public NowDorw As Integer


    Public NameData1() As String
    Public NameData2() As String
    Public NameData3() As String
    Public ManeName() As String

    Public KnData() As Kn_Data
    Public ScData() As Sc_Data
    Public ToScData() As Sc_Data


    Structure SubGameData

        Dim Score() As Integer
        Dim Err As Integer
        Dim Hit As Integer

    End Structure

    ''' <summary>
    ''' Two independent copies of SubGameData; each Score array is Nothing until assigned.
    ''' </summary>
    Public SubGame_DataF As SubGameData
    Public SubGame_DataS As SubGameData
    Public SubGame_GameFlag As Integer
    Public SubGame_idx As Integer
    Public SubGame_UPFlag As Integer
    Public SubGame_Title As String


    ''' <summary>
    ''' AppDomain.BaseDirectory normally ends with a separator, so the folder name is appended
    ''' directly to place it under the application folder.
    ''' </summary>
    Public DirName As String = System.AppDomain.CurrentDomain.BaseDirectory & "GameFile"
    Public SysDirName As String = System.AppDomain.CurrentDomain.BaseDirectory & "\system"

    ''' <summary>
    ''' Only FormTitle, FormMenu and FormMain are constructed here at module initialization; the
    ''' other form variables are Nothing until code assigns an instance.
    ''' </summary>
    Public FormTitle As New Title
    Public FormMenu As New Menu
    Public FormTeam As TeamSelect
    Public FormTInfo As TeamInfo
    Public FormMain As New MainForm
    Public FormTournament As TournamentDsp
    Public FormSubGame As SubGame
    Public FormResultDsp As ResultDsp
    Public FormSetTraning As SetTraning
    Public FormTraning As Traning
    Public FormItemShop As ItemShop
    Public bParaData1() As Byte
    Public sParaData1() As String

    Public bParaData2() As Byte
    Public sParaData2() As String
    Structure ListSL_Idx

        Dim id As Integer
        Dim name As String

        Dim Dif As Integer
        Dim DifName As String

    End Structure

    ''' <summary>
    ''' Each array has 19 entries, indexes 0 to 18, pairing an id and name with a Dif value and its
    ''' DifName text.
    ''' </summary>
    Public List2_Idx(18) As ListSL_Idx
    Public CPU_Idx(18) As ListSL_Idx


    Public FormPInfo As PlayerInfo
    Public FormMainGame As MainGame
    Public FormStartingLineup As StartingLineup

    Public tmpPlayerData() As PlayerData
    Public tmpPlayerDataA() As PlayerData
    Public tmpPlayerDataB() As PlayerData


    Public PlayerListA() As String
    Public PlayerDataA() As PlayerData
    Public PlayerListB() As String
    Public PlayerDataB() As PlayerData
    Public PlayerListC() As String
    Public PlayerDataC() As PlayerData
    Public IdxID As Integer
    Public SummerFlag As Integer
    Public SysName As String
    Public SysPara1 As String
    Public SysPara2 As String

    Public ShortGameFlag As Integer
    Public MyGameFlag As Integer

    Public DayIdx As Integer
    Public FormPinfo_para As Integer
    Public Summer_GameResult As Summer_Game_Result_Nomal
    Public tmp_GameResult As Summer_Game_Result_Nomal
    Public Summer_Count As Integer
    Public Summer_NowGame As Integer
    ''' <summary>
    ''' Set by Rnd_ivent to the number of drawString entries filled for the current event, from 2 to
    ''' 4 for the IDs it handles.
    ''' </summary>
    Public MaxIdx As Integer
    Public Ivent_idx As Integer

    ''' <summary>
    ''' iDate packs month and day as month * 100 + day, e.g. 1030 as MesInit fills it: 1030 \ 100
    ''' gives month 10 and 1030 Mod 100 gives day 30.
    ''' </summary>
    Public Structure Schedule_T
        Dim iDate As Integer
        Dim sName As String
    End Structure

    ''' <summary>
    ''' Nothing until MesInit ReDims it to 23 entries, so reading it earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Public Schedule() As Schedule_T

    ''' <summary>
    ''' Ten slots, indexes 0 to 9; Rnd_ivent writes at most four, leaving the rest as earlier writes
    ''' left them or Nothing.
    ''' </summary>
    Public drawString(9) As String

    Structure Game_Log

        Dim count As Integer
        Dim PlayerID As Integer
        Dim Log As String
        Dim ining As Integer
        Dim omoteura As Integer
        Dim Ocount As Integer
        Dim R1 As Integer
        Dim R2 As Integer
        Dim R3 As Integer
        Dim score As Integer

    End Structure

    ''' <summary>
    ''' Two separate log arrays of the same record type, both unsized until assigned; each Game_Log
    ''' keeps one Log string beside its integer fields.
    ''' </summary>
    Public GameLog() As Game_Log
    Public MainGameLog() As Game_Log

End Module
