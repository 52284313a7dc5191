' Holds the application-wide state and the fixed tables shared by the radio programming code:
' serial command strings and numeric command codes, EEPROM byte offsets for the radio's settings,
' radio-type codes, and one block of constants for each model variant. Because this is a module,
' every Public member can be reached unqualified from anywhere in the project. Each field is a
' single shared instance, so a value written by one routine is what every later reader sees until
' something overwrites it. The model blocks all follow one pattern of _STR, _FWREV, _DDPOS, _FNAM,
' _NAM, the bare id, _I, _RTYPE and _MODEL. The EEPROM offsets are plain integers whose spacing
' limits how many bytes each field can occupy. Nothing here executes, so correctness rests on the
' numbers staying consistent with one another, as the comments below trace.
Imports System.IO.Ports


Partial Module Globals

    Public CurrFingerCode As String
    ''' <summary>
    ''' Its bit layout is given in the summary above EE_EFlag0. As a single shared Byte it holds
    ''' only one configuration at a time, so code that handles two radios in turn must reload it
    ''' before each use.
    ''' </summary>
    Public ProgCfg As Byte
    ' using a global could be a problem maybe.

    Public Const MAX_SCANNED_SYSTEMS As Short = 10

    ''' <summary>
    ''' Narrow is 1 and Wide is 0. A Short field that has never been assigned defaults to 0 in VB,
    ''' so it reads as Wide, not Narrow.
    ''' </summary>
    Public Const Narrow As Short = 1
    Public Const Wide As Short = 0
    ''' <summary>
    ''' 16 characters, one for each position 0 to 15. With a lookup by position, '*' is 14, '#' is
    ''' 15 and 'A' to 'D' are 10 to 13.
    ''' </summary>
    Public Const DTMFstr As String = "0123456789ABCD*#"
    ''' <summary>
    ''' Holds the same 16 characters as DTMFstr but in a different order. Here '*' is at 10, '#' at
    ''' 11 and 'A' to 'D' at 12 to 15. A digit encoded by position in one string therefore decodes
    ''' to a different character in the other: position 10 is 'A' in DTMFstr but '*' here. Encoding
    ''' and decoding must use the same string.
    ''' </summary>
    Public Const DTMFstr2 As String = "0123456789*#ABCD"
    ''' <summary>
    ''' The first 14 characters of DTMFstr, without '*' and '#'. Positions 0 to 13 give the same
    ''' characters in both strings, so an index from this set is valid in DTMFstr, though not always
    ''' in DTMFstr2.
    ''' </summary>
    Public Const IDstr As String = "0123456789ABCD"
    ''' <summary>
    ''' 11 characters: the ten digits at positions 0 to 9 and '.' at position 10. No letters appear,
    ''' so a lookup for 'A' to 'D' finds nothing here.
    ''' </summary>
    Public Const IDstr2 As String = "0123456789."

    Public Const LAST_CTCSS_QC_CODE As Short = 51

    Public Const BD_PW As String = "wally"
    Public fwrev As Single


    '*****************************************************
    '******* CPS UI part begins here  *********************
    '*****************************************************

    Public NXDN_DMR_fwrev As Short
    ''' <summary>
    ''' Holds one of the radio-type codes below. Each of them fits in a Byte: the largest is
    ''' RQX411RDA_INF at &amp;H36 = 54, so assigning any of these Short constants to it does not
    ''' overflow.
    ''' </summary>
    Public RadioType As Byte
    ''' <summary>
    ''' Values 1, 2, 4, 5, 6, 7, 9, 14, 15 and 16 are used. The values 3, 8 and 10 to 13 are not
    ''' assigned to any name in this block, so code that tests RadioType by equality matches none of
    ''' these names for them.
    ''' </summary>
    Public Const SST454 As Short = 1
    Public Const RTX454 As Short = 2
    Public Const JMX141 As Short = 4
    Public Const SST444 As Short = 5
    Public Const SST444D As Short = 6
    Public Const JMX141D As Short = 7
    Public Const PBS446D As Short = 9
    Public Const JMX141X As Short = 14
    Public Const SST444X As Short = 15
    Public Const PBS446X As Short = 16

    ''' <summary>
    ''' Written in hex: &amp;H12 = 18 and &amp;H14 = 20. Both sit just above PBS446X = 16 and do not
    ''' collide with any code in the decimal list above.
    ''' </summary>
    Public Const RQX456 As Short = &H12
    Public Const RQX457 As Short = &H14
    ''' <summary>
    ''' &amp;H26 = 38 decimal. Every non-INF model block from RQX111 to RQX427CAXT uses it as its
    ''' _RTYPE. All of those blocks have an _FWREV of 38.01, whose whole part equals this code.
    ''' </summary>
    Public Const RQX411RDA As Short = &H26
    ''' <summary>
    ''' &amp;H29 = 41 decimal. It is the _RTYPE of every NX model block, each of which has an _FWREV
    ''' of 41.01.
    ''' </summary>
    Public Const RQX411RDA_NX As Short = &H29
    ''' <summary>
    ''' &amp;HC = 12 decimal. The _PWM model blocks below do not use it: their _RTYPE is
    ''' RQX411RDA_DMR, so the _RTYPE field alone cannot tell a PWM entry from its plain DMR twin.
    ''' </summary>
    Public Const RQX411RDA_DMR_PWM As Short = &HC
    ''' <summary>
    ''' &amp;H2B = 43 decimal. It is shared as _RTYPE by the DMR blocks (_FWREV 43.0) and the DMR
    ''' _PWM blocks (_FWREV 43.5).
    ''' </summary>
    Public Const RQX411RDA_DMR As Short = &H2B
    ''' <summary>
    ''' &amp;H36 = 54 decimal. It is the _RTYPE of every _INF block (_FWREV 54.01) and of the five
    ''' non-NX HD blocks (_FWREV 54.02).
    ''' </summary>
    Public Const RQX411RDA_INF As Short = &H36

    Public RadioType0B As Boolean
    Public RadioType0C As Boolean
    Public MemMapId As Short

    ''' <summary>
    ''' Has the same value, 5, as SST444. A test against either name matches the same RadioType
    ''' value, so the two cannot be told apart by value.
    ''' </summary>
    Public Const SST444V600 As Short = 5
    ''' <summary>
    ''' In decimal these are 30 and 40. The three RQX111V constants that follow are &amp;H2D,
    ''' &amp;H2E and &amp;H2F, which are 45, 46 and 47 and run consecutively.
    ''' </summary>
    Public Const JMX141V460 As Short = &H1E
    Public Const JMX141V1401 As Short = &H28
    Public Const RQX111V3801 As Short = &H2D
    Public Const RQX111V4101 As Short = &H2E
    Public Const RQX111V4301 As Short = &H2F

    'ALWAYS modify paraleely Globals.vb and RQX336_Module.vb

    ' Radio Results
    Public Const cmd_Write As String = "*02"
    ''' <summary>
    ''' Each command string is '*' followed by two digits, so every command is three characters
    ''' long. Any parser that splits the received text at fixed widths depends on that length.
    ''' </summary>
    Public Const cmd_Read As String = "*03"
    Public Const cmd_RCD_Msg As String = "*60"
    Public Const cmd_Play_Msg As String = "*61"
    Public Const cmd_Read_NXDN_fwrev As String = "*67"
    Public Const cmd_Write_Flash As String = "*96"
    Public Const cmd_Read_Flash As String = "*97"

    ''' <summary>
    ''' The numeric codes run 0 to 3 and then 7 to 9. Values 4 to 6 have no name here, so a switch
    ''' over these constants has no case for them.
    ''' </summary>
    Public Const Command_Nack As Integer = 0
    Public Const Command_Ack As Integer = 1
    Public Const Command_Read_PM As Integer = 2
    Public Const Command_Write_PM As Integer = 3
    Public Const Command_Write_CM As Integer = 7
    Public Const Command_Reset As Integer = 8
    Public Const Command_Read_ID As Integer = 9
    'Added 6/22/09 to support XT

    Public Echo3 As String
    Public EndofSRecord As Integer
    Public ByteBuffer2() As Byte

    ''' <summary>
    ''' A dynamic byte array that is Nothing until something assigns it. Code that reads its Length
    ''' must first check that it has been filled.
    ''' </summary>
    Public AudioBuffer As Byte()
    Public Audio_File_Name As String
    ''' <summary>
    ''' An Integer length stored next to AudioBuffer. It is separate from the array, so the two must
    ''' be updated together to stay in agreement.
    ''' </summary>
    Public AudTermLenth As Integer

    Public AUD_Dnld_Time As Double

    ''' <summary>
    ''' These per-model flags and strings are one shared set. Whatever routine selects a radio type
    ''' must set all of them, because any flag it skips keeps the value left over from the previous
    ''' model.
    ''' </summary>
    Public ModelName As String
    Public BaseStation As Boolean
    Public VHFmodel As Boolean
    Public CallBox As Boolean
    Public CAN As Boolean
    Public MURS As Boolean
    Public XT_Model As Boolean
    Public NXDN_model As Boolean
    Public DMR_model As Boolean

    ''' <summary>
    ''' Feature switches default to False. A model whose setup does not set a switch explicitly
    ''' therefore ends up with that feature off.
    ''' </summary>
    Public TwoToneEncode As Boolean
    Public TwoToneDecode As Boolean
    Public PQCDecodeEn As Boolean
    Public DTMFEncode As Boolean
    Public SelCallEncode As Boolean
    Public ScanChan As Boolean
    Public Zfixed As Boolean
    Public NChanfixed As Boolean
    Public ListenInEn As Boolean
    Public MessagesEN As Boolean
    ''' <summary>
    ''' Compared against NoCompand (0) and RadioCompand (1) below. Those constants are Short while
    ''' this field is a Byte, and VB widens the Byte when comparing them.
    ''' </summary>
    Public Compand As Byte
    ''' <summary>
    ''' Matches the NoPwrSet (0) and HiLoPerChan (1) option constants defined further down.
    ''' </summary>
    Public PWR_adj As Byte
    ''' <summary>
    ''' Holds one of the processor subtype codes defined near the end of this module: MOTGR8 1,
    ''' ATMEGA8 2, MOTAP16 3, KL27 5 or CY8C6 6.
    ''' </summary>
    Public ProcType As Byte
    ' RadioList ProcType values: 5 for the KL25/KL27 radios, 6 for the CY8C6 ones.
    Public Enum ProcessorType As Byte
        ''' <summary>
        ''' Defines only one member, which has the same value, 6, as the module-level Const CY8C6.
        ''' Inside this module an unqualified CY8C6 refers to the Const, so the enum member has to
        ''' be written as ProcessorType.CY8C6.
        ''' </summary>
        CY8C6 = 6
    End Enum
    Public FamilyType As Byte
    ''' <summary>
    ''' A Short count, so it allows at most 32767 entries.
    ''' </summary>
    Public N_Table_Freqs As Short
    Public SevenSerEn As Boolean
    Public WidebandEn As Boolean
    ''' <summary>
    ''' An Integer, not a Short, so it can hold sizes above 32767 bytes.
    ''' </summary>
    Public EepromBytes As Integer
    Public MaxChans As Short
    Public ModelDescription As String
    Public OldValue As String
    Public NowTuning As Byte

    Public msgtext As String
    Public msgtitle As String

    ''' <summary>
    ''' These list lengths are Bytes, so each can only hold 0 to 255. Setting one to 256 or more
    ''' throws an overflow error under VB's default checked arithmetic.
    ''' </summary>
    Public UnitIDListLen As Byte
    Public GroupIDListLen As Byte
    Public StatusListLen As Byte

    ''' <summary>
    ''' These two Booleans are stored independently of ProcType. Nothing in this module keeps the
    ''' three in agreement, so whatever code sets one must set the others as well.
    ''' </summary>
    Public KL25Processor As Boolean
    Public CY8C6Processor As Boolean

    Public MyLength As Integer

    Public Const NTABS As Integer = 2
    Public Const NTABS2 As Integer = 30
    Public Const NTABS3 As Integer = 40
    Public Const NTABS4 As Integer = 50
    Public Const NTABS5 As Integer = 7
    Public Const NTABS6 As Integer = 20

    Public NumofComs As Short
    Public Searching4Com As Boolean

    ' taken from ProgStartTone ' maqybe others
    ''' <summary>
    ''' Local EPPROGRAMMER_FLAG_
    ''' ProgCfg 
    ''' +-----------+-----------+-----------+------------+-------------+------------+-------------+-----------+-----------+------------+
    ''' | bit7      |  bit6     | bit5      |  bit4      | bit3        | bit2       | bit1        | bit0      |           |            |
    ''' +-----------+-----------+-----------+------------+-------------+------------+-------------+-----------+-----------+------------+
    ''' | unused    | unused    | unused    |  unused    |  unused     | unused     | function    | function  | function  | function   |
    ''' +-----------+-----------+-----------+------------+-------------+------------+-------------+-----------+-----------+------------+
    ''' </summary>
    Public Const EE_EFlag0 As Integer = 0
    ''' <summary>
    ''' The first 18 offsets, 0 to 17, each name one byte in order. An offset inserted here would
    ''' shift everything after it and no longer match the image.
    ''' </summary>
    Public Const EE_EFlag1 As Integer = 1
    Public Const EE_EFlag2 As Integer = 2
    Public Const EE_EFlag3 As Integer = 3
    Public Const EE_ZButton_ As Integer = 4
    Public Const EE_WeatherCh_ As Integer = 5
    Public Const EE_MaxChans As Integer = 6
    Public Const EE_CurrentChan As Integer = 7
    Public Const EE_PWRSTRBOFFTIM As Integer = 8
    Public Const EE_RQX_ResetTime As Integer = 9
    Public Const EE_GateRelayDuration As Integer = 10
    Public Const EE_EETot As Integer = 11
    Public Const EE_RepeaterDelTime As Integer = 12
    Public Const EE_ListenInTime As Integer = 13

    ''' <summary>
    ''' EE_ProgVol at 14 through EE_CallToneDuration at 17 are consecutive single bytes, so each
    ''' field holds exactly one byte.
    ''' </summary>
    Public Const EE_ProgVol As Integer = 14
    Public Const EE_BeepVol As Integer = 15
    Public Const EE_FixedMicGain As Integer = 16
    Public Const EE_CallToneDuration As Integer = 17
    ''' <summary>
    ''' Offsets 18 to 30 have no name here, so EE_EFlag4 at 31 is the last named byte before
    ''' EE_ChanStruct at 32.
    ''' </summary>
    Public Const EE_EFlag4 As Integer = 31

    ''' <summary>
    ''' EE_RX_QC1 is 4 bytes past this base and EE_TX_QC1 is 6 bytes past it. Each QC value
    ''' therefore has at most 2 bytes before the next one starts.
    ''' </summary>
    Public Const EE_ChanStruct As Integer = 32
    Public Const EE_RX_QC1 As Integer = 36
    Public Const EE_TX_QC1 As Integer = 38
    ''' <summary>
    ''' There are 35 bytes from EE_EECust (152) to EE_Password (187), and 9 bytes from EE_Password
    ''' to EE_FINGER (196). Those gaps are the largest the two fields can use without overlapping.
    ''' </summary>
    Public Const EE_EECust As Integer = 152

    Public Const EE_Password As Integer = 187

    ''' <summary>
    ''' EE_EEDLFW is 3 bytes later, at 199, so the field at this offset can span at most 196 to 198.
    ''' </summary>
    Public Const EE_FINGER As Integer = 196
    Public Const EE_EEDLFW As Integer = 199

    ''' <summary>
    ''' 208, 209 and 210 are consecutive, so each of these three is a single byte.
    ''' </summary>
    Public Const EE_MsgRecorded As Integer = 208
    Public Const EE_MsgEn As Integer = 209
    Public Const EE_Retries As Integer = 210

    ' NXDN parameters
    Public Const EE_NXDN_Flag0 As Integer = 318
    ''' <summary>
    ''' The spacing gives field widths in the NXDN block. SUID covers 319 to 320 (2 bytes).
    ''' SQ_CallType, RXRAN and TXRAN are 1 byte each at 321 to 323. RXGroupVoice, DigitalPrimary and
    ''' DigitalSecondary are 2 bytes each at 324, 326 and 328, and DestID starts at 330.
    ''' </summary>
    Public Const EE_NXDN_SUID As Integer = 319
    Public Const EE_NXDN_SQ_CallType As Integer = 321
    Public Const EE_NXDN_RXRAN As Integer = 322
    Public Const EE_NXDN_TXRAN As Integer = 323
    Public Const EE_NXDN_RXGroupVoice As Integer = 324
    Public Const EE_NXDN_DigitalPrimary As Integer = 326
    Public Const EE_NXDN_DigitalSecondary As Integer = 328
    Public Const EE_NXDN_DestID As Integer = 330

    ' DMR
    Public Const EE_DMR_HangTime As Integer = 311
    ''' <summary>
    ''' The DMR offsets cover 311 to 336+ and share addresses with the NXDN block above. For
    ''' example, 318 is both EE_NXDN_Flag0 and EE_DMR_RX_ColorCode, and 319 is both EE_NXDN_SUID and
    ''' EE_DMR_TX_ColorCode. A byte written through a name in one block is read back through a name
    ''' in the other.
    ''' </summary>
    Public Const EE_DMR_Mode As Integer = 313
    ''' <summary>
    ''' SUID spans 314 to 316 (3 bytes, two more than DMR_Mode at 313). RXGroup, DigitalPrimary and
    ''' DigitalSecondary are 3 bytes each at 320, 323 and 326, and DestID is followed 7 bytes later
    ''' by RepeaterAddress at 336.
    ''' </summary>
    Public Const EE_DMR_SUID As Integer = 314
    Public Const EE_DMR_SQ_CallType As Integer = 317
    Public Const EE_DMR_RX_ColorCode As Integer = 318
    Public Const EE_DMR_TX_ColorCode As Integer = 319
    Public Const EE_DMR_RXGroup As Integer = 320
    Public Const EE_DMR_DigitalPrimary As Integer = 323
    Public Const EE_DMR_DigitalSecondary As Integer = 326
    Public Const EE_DMR_DestID As Integer = 329
    Public Const EE_DMR_RepeaterAddress As Integer = 336

    ''' <summary>
    ''' The secondary decode block is the primary block moved up by 250. Sec_InbandDecode is 461 +
    ''' 250 = 711 and NXDN_Decode_Flag1 is 469 + 250 = 719. Within each block the flag sits 8 bytes
    ''' after the inband decode data.
    ''' </summary>
    Public Const EE_Pri_InbandDecode As Integer = 461
    Public Const EE_NXDN_Decode_Flag0 As Integer = 469
    Public Const EE_Sec_InbandDecode As Integer = 711
    Public Const EE_NXDN_Decode_Flag1 As Integer = 719
    ''' <summary>
    ''' 720 comes straight after EE_NXDN_Decode_Flag1 (719), so the secondary decode block ends
    ''' where ANI begins.
    ''' </summary>
    Public Const EE_ANI As Integer = 720

    ''' <summary>
    ''' &amp;H320 is 800, so Selcall_On_Time at 801 and Selcall_Freq at 802 directly follow it. Hex
    ''' and decimal offsets are mixed in this region, so convert them before checking for overlaps.
    ''' </summary>
    Public Const EE_Selcall_Start_Dly As Integer = &H320
    Public Const EE_Selcall_On_Time As Integer = 801 ' new address
    Public Const EE_Selcall_Freq As Integer = 802 ' new address
    ''' <summary>
    ''' &amp;H340 is 832 and EE_RefFreq2 is 833. The next named offset, EE_TX_XT_High_Pwr, is 835,
    ''' which leaves 833 to 834 (2 bytes) for the second reference value.
    ''' </summary>
    Public Const EE_RefFreq1 As Integer = &H340
    Public Const EE_RefFreq2 As Integer = 833 ' new address

    ''' <summary>
    ''' The three power bytes are consecutive: 835, &amp;H344 = 836 and &amp;H345 = 837. Offsets 838
    ''' to 841 have no name here.
    ''' </summary>
    Public Const EE_TX_XT_High_Pwr As Integer = 835 ' byte 1
    Public Const EE_TX_High_Pwr As Integer = &H344 ' byte 1
    Public Const EE_TX_Low_Pwr As Integer = &H345 ' byte 1


    ''' <summary>
    ''' &amp;H34A is 842, so the narrowband deviation bytes run without gaps from 842 to 847.
    ''' </summary>
    Public Const EE_NB_DTMF_Dev As Integer = &H34A ' byte 1
    Public Const EE_NB_QC_Dev As Integer = 843 ' new address
    Public Const EE_DigSN_DEV As Integer = 844 ' new address
    Public Const EE_NB_Voice_dev As Integer = 845 ' new address
    Public Const EE_NB_Voice_QC_dev As Integer = 846 ' byte 1
    Public Const EE_DigN_DEV As Integer = 847 ' new address
    ''' <summary>
    ''' The wideband squelch and deviation bytes run 853 to 858, and the DTMF timing bytes sit at
    ''' 861 to 863. 859 and 860 have no live name, although their saved copies do.
    ''' </summary>
    Public Const EE_WB_Sq_Open As Integer = 853 ' byte 1
    Public Const EE_WB_Sq_Hyst As Integer = 854 ' byte 1
    Public Const EE_WB_DTMF_Dev As Integer = 855 ' byte 1
    Public Const EE_WB_QC_Dev As Integer = 856 ' byte 1
    Public Const EE_WB_Voice_dev As Integer = 857 ' byte 1
    Public Const EE_WB_Voice_QC_dev As Integer = 858 ' byte 1
    Public Const EE_DtmfDel As Integer = 861 ' byte 1
    Public Const EE_DtmfOn As Integer = 862 ' byte 1
    Public Const EE_DtmfOff As Integer = 863 ' byte 1

    ''' <summary>
    ''' Each saved copy is exactly 32 bytes above its live value. For example, 832 + 32 = 864, 836 +
    ''' 32 = 868, 842 + 32 = 874, 853 + 32 = 885 and 861 + 32 = 893. Changing one offset in either
    ''' block without the matching change in the other breaks that pairing.
    ''' </summary>
    Public Const EE_Saved_RefFreq1 As Integer = 864 ' new address
    Public Const EE_Saved_RefFreq2 As Integer = 865 ' new address
    Public Const EE_Saved_TX_XT_High_Pwr As Integer = 867 ' byte 1
    Public Const EE_Saved_TX_High_Pwr As Integer = 868 ' byte 1
    Public Const EE_Saved_TX_Low_Pwr As Integer = 869 ' byte 1
    Public Const EE_Saved_NB_DTMF_Dev As Integer = 874 ' new address
    Public Const EE_Saved_NB_QC_Dev As Integer = 875 ' new address
    Public Const EE_Saved_DigSN_DEV As Integer = 876 ' new address
    Public Const EE_Saved_NB_Voice_dev As Integer = 877 ' new address
    Public Const EE_Saved_NB_Voice_QC_dev As Integer = 878 ' byte 1
    Public Const EE_Saved_DigN_DEV As Integer = 879 ' new address
    Public Const EE_Saved_WB_Sq_Open As Integer = 885 ' byte 1
    Public Const EE_Saved_WB_Sq_Hyst As Integer = 886 ' byte 1
    Public Const EE_Saved_WB_DTMF_Dev As Integer = 887 ' byte 1
    Public Const EE_Saved_WB_QC_Dev As Integer = 888 ' byte 1
    Public Const EE_Saved_WB_Voice_dev As Integer = 889 ' byte 1
    Public Const EE_Saved_WB_Voice_QC_dev As Integer = 890 ' byte 1
    ''' <summary>
    ''' 891 and 892 follow the +32 rule and would pair with live bytes 859 and 860. No live constant
    ''' is named for those two offsets in this module.
    ''' </summary>
    Public Const EE_Saved_WB_QC_Dev_Slp As Integer = 891 ' byte 1
    Public Const EE_Saved_WB_Voice_Dev_Slp As Integer = 892 ' byte 1
    Public Const EE_Saved_DtmfDel As Integer = 893 ' byte 1
    Public Const EE_Saved_DtmfOn As Integer = 894 ' byte 1
    Public Const EE_Saved_DtmfOff As Integer = 895 ' byte 1
    ''' <summary>
    ''' &amp;H380 is 896. EE_FCC_ID starts at 900, so this field has at most 4 bytes.
    ''' </summary>
    Public Const EE_EERADMOD As Integer = &H380
    ''' <summary>
    ''' &amp;H384 is 900. With the stated length of 7, the field ends at 906, and EE_SERIALN starts
    ''' at &amp;H38B = 907 with no gap.
    ''' </summary>
    Public Const EE_FCC_ID As Integer = &H384 ' length is 7
    ''' <summary>
    ''' &amp;H38B is 907. With its length of 10 it ends at 916, and EE_RADFRQL starts at &amp;H395 =
    ''' 917.
    ''' </summary>
    Public Const EE_SERIALN As Integer = &H38B ' serial number address       length 10
    Public Const EE_RADFRQL As Integer = &H395 ' btyes0,1                    length 2, not used
    ''' <summary>
    ''' &amp;H397 is 919. With length 2 it ends at 920, just before EE_ALGNFREQ at &amp;H399 = 921.
    ''' </summary>
    Public Const EE_RADFRQH As Integer = &H397 ' byte0                       length 2, not used
    Public Const EE_ALGNFREQ As Integer = &H399 ' save align freqs
    ''' <summary>
    ''' &amp;H39B is 923 and the next offset, &amp;H3A2, is 930, so this field can span at most 7
    ''' bytes (923 to 929).
    ''' </summary>
    Public Const EE_EEDOMYRWK As Integer = &H39B
    ''' <summary>
    ''' &amp;H3A2 is 930. Its 30 bytes end at 959, which is immediately below EE_TwoToneTable at
    ''' &amp;H3C0 = 960. Growing this table would run into the two-tone table.
    ''' </summary>
    Public Const EE_IDCodeTableDef As Integer = &H3A2 ' byte 0-29             length 30
    Public Const EE_TwoToneTable As Integer = &H3C0

    ' Frequency conversion table
    ' add bytes from EE_Sel_Freq table to find the byte offset from the start of EEPROM for a particular frequency
    ' i.e. Freq + FreqTable[ Freq - ST]  where "Freq" is (minus) the starting frequency in the range, and
    ' "ST" is the starting frequency in EE_Start_Freq table
    ' Similar table gives QC_DQC offset for use with the UI_Common_Freq table

    'END UI part

    '******************************
    ' Add here new radio model when created
    ' pay attention to modifications to the RadioList Defined below
    '*******************************

    'ALWAYS modify paraleely Globals.vb and RQX336_Module.vb
    Public Const RQX111_STR As String = "RQX-111  VHF Callbox"
    ''' <summary>
    ''' Each model block is one row of the model table. _STR is the display text and _FWREV the
    ''' firmware revision matched to the model. _DDPOS is a position that several variants share,
    ''' while the bare constant and its _I twin are the model's own id. _FNAM and _NAM are the short
    ''' name, _RTYPE is the radio-type code and _MODEL is a numeric model code. In every block in
    ''' this module, _I equals the bare id and _FNAM equals _NAM.
    ''' </summary>
    Public Const RQX111_FWREV As Double = 38.01
    Public Const RQX111_DDPOS As Short = &H0
    Public Const RQX111_FNAM As String = "RQX-111"
    Public Const RQX111_NAM As String = "RQX-111"
    ''' <summary>
    ''' The bare ids in this module take 75 distinct values, 0 to 74, with no two models sharing
    ''' one. A new model needs an unused id, and the next free one after this set is 75.
    ''' </summary>
    Public Const RQX111 As Short = &H0
    Public Const RQX111_I As Short = &H0
    Public Const RQX111_RTYPE As Short = RQX411RDA
    ''' <summary>
    ''' The same _MODEL value appears in a model's base block and in its _INF block, for example
    ''' &amp;H0 for both RQX111 and RQX111_INF. The model code alone therefore does not separate
    ''' them; _RTYPE and _FWREV do.
    ''' </summary>
    Public Const RQX111_MODEL As Integer = &H0

    Public Const RQX111_INF_STR As String = "RQX-111  VHF Callbox"
    ''' <summary>
    ''' Every _INF block differs from its base block in three ways: _FWREV is 54.01 instead of
    ''' 38.01, _RTYPE is RQX411RDA_INF instead of RQX411RDA, and the id is moved up. _STR, _DDPOS,
    ''' the names and _MODEL stay the same.
    ''' </summary>
    Public Const RQX111_INF_FWREV As Double = 54.01
    Public Const RQX111_INF_DDPOS As Short = &H0
    Public Const RQX111_INF_FNAM As String = "RQX-111"
    Public Const RQX111_INF_NAM As String = "RQX-111"
    ''' <summary>
    ''' Each _INF id is its base id plus 40. Here 0 + 40 = 40. Likewise RQX127MXT 14 becomes 54 and
    ''' RQX427CAXT 19 becomes 59, so ids 0 to 19 map onto 40 to 59.
    ''' </summary>
    Public Const RQX111_INF As Short = 40
    Public Const RQX111_INF_I As Short = 40
    Public Const RQX111_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX111_INF_MODEL As Integer = &H0

    Public Const RQX111M_STR As String = "RQX-111M  VHF Callbox"
    Public Const RQX111M_FWREV As Double = 38.01
    Public Const RQX111M_DDPOS As Short = &H1
    Public Const RQX111M As Short = &H1
    Public Const RQX111M_I As Short = &H1
    Public Const RQX111M_FNAM As String = "RQX-111M"
    Public Const RQX111M_NAM As String = "RQX-111M"
    Public Const RQX111M_RTYPE As Short = RQX411RDA
    Public Const RQX111M_MODEL As Integer = &H10

    Public Const RQX111M_INF_STR As String = "RQX-111M  VHF Callbox"
    Public Const RQX111M_INF_FWREV As Double = 54.01
    Public Const RQX111M_INF_DDPOS As Short = 1
    Public Const RQX111M_INF As Short = 41
    Public Const RQX111M_INF_I As Short = 41
    Public Const RQX111M_INF_FNAM As String = "RQX-111M"
    Public Const RQX111M_INF_NAM As String = "RQX-111M"
    Public Const RQX111M_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX111M_INF_MODEL As Integer = &H10

    Public Const RQX111CA_STR As String = "RQX-111-CANADA   VHF Callbox"
    Public Const RQX111CA_FWREV As Double = 38.01
    Public Const RQX111CA_DDPOS As Short = 2
    Public Const RQX111CA_FNAM As String = "RQX-111-CANADA"
    Public Const RQX111CA_NAM As String = "RQX-111-CANADA"
    Public Const RQX111CA As Short = 2
    Public Const RQX111CA_I As Short = 2
    Public Const RQX111CA_RTYPE As Short = RQX411RDA
    Public Const RQX111CA_MODEL As Integer = &H40

    Public Const RQX111CA_INF_STR As String = "RQX-111-CANADA   VHF Callbox"
    Public Const RQX111CA_INF_FWREV As Double = 54.01
    Public Const RQX111CA_INF_DDPOS As Short = 2
    Public Const RQX111CA_INF_FNAM As String = "RQX-111-CANADA"
    Public Const RQX111CA_INF_NAM As String = "RQX-111-CANADA"
    Public Const RQX111CA_INF As Short = 42
    Public Const RQX111CA_INF_I As Short = 42
    Public Const RQX111CA_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX111CA_INF_MODEL As Integer = &H40

    Public Const RQX121XT_STR As String = "RQX-121-XT  VHF Callbox"
    Public Const RQX121XT_FWREV As Double = 38.01
    Public Const RQX121XT_DDPOS As Short = 3
    Public Const RQX121XT_FNAM As String = "RQX-121-XT"
    Public Const RQX121XT_NAM As String = "RQX-121-XT"
    Public Const RQX121XT As Short = 3
    Public Const RQX121XT_I As Short = 3
    Public Const RQX121XT_RTYPE As Short = RQX411RDA
    Public Const RQX121XT_MODEL As Integer = &HA

    Public Const RQX121XT_INF_STR As String = "RQX-121-XT  VHF Callbox"
    Public Const RQX121XT_INF_FWREV As Double = 54.01
    Public Const RQX121XT_INF_DDPOS As Short = 3
    Public Const RQX121XT_INF_FNAM As String = "RQX-121-XT"
    Public Const RQX121XT_INF_NAM As String = "RQX-121-XT"
    Public Const RQX121XT_INF As Short = 43
    Public Const RQX121XT_INF_I As Short = 43
    Public Const RQX121XT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX121XT_INF_MODEL As Integer = &HA

    Public Const RQX121MXT_STR As String = "RQX-121M-XT  VHF Callbox"
    Public Const RQX121MXT_FWREV As Double = 38.01
    Public Const RQX121MXT_DDPOS As Short = 4
    Public Const RQX121MXT As Short = 4
    Public Const RQX121MXT_I As Short = 4
    Public Const RQX121MXT_FNAM As String = "RQX-121M-XT"
    Public Const RQX121MXT_NAM As String = "RQX-121M-XT"
    Public Const RQX121MXT_RTYPE As Short = RQX411RDA
    Public Const RQX121MXT_MODEL As Integer = &H1A


    Public Const RQX121MXT_INF_STR As String = "RQX-121M-XT  VHF Callbox"
    Public Const RQX121MXT_INF_FWREV As Double = 54.01
    Public Const RQX121MXT_INF_DDPOS As Short = 4
    Public Const RQX121MXT_INF As Short = 44
    Public Const RQX121MXT_INF_I As Short = 44
    Public Const RQX121MXT_INF_FNAM As String = "RQX-121M-XT"
    Public Const RQX121MXT_INF_NAM As String = "RQX-121M-XT"
    Public Const RQX121MXT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX121MXT_INF_MODEL As Integer = &H1A


    Public Const RQX121CAXT_STR As String = "RQX-121-XT-CANADA   VHF Callbox"
    Public Const RQX121CAXT_FWREV As Double = 38.01
    Public Const RQX121CAXT_DDPOS As Short = 5
    Public Const RQX121CAXT_FNAM As String = "RQX-121-XT-CANADA"
    Public Const RQX121CAXT_NAM As String = "RQX-121-XT-CANADA"
    Public Const RQX121CAXT As Short = 5
    Public Const RQX121CAXT_I As Short = 5
    Public Const RQX121CAXT_RTYPE As Short = RQX411RDA
    Public Const RQX121CAXT_MODEL As Integer = &H4A


    Public Const RQX121CAXT_INF_STR As String = "RQX-121-XT-CANADA   VHF Callbox"
    Public Const RQX121CAXT_INF_FWREV As Double = 54.01
    Public Const RQX121CAXT_INF_DDPOS As Short = 5
    Public Const RQX121CAXT_INF_FNAM As String = "RQX-121-XT-CANADA"
    Public Const RQX121CAXT_INF_NAM As String = "RQX-121-XT-CANADA"
    Public Const RQX121CAXT_INF As Short = 45
    Public Const RQX121CAXT_INF_I As Short = 45
    Public Const RQX121CAXT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX121CAXT_INF_MODEL As Integer = &H4A

    Public Const RQX411_STR As String = "RQX-411  UHF Callbox"
    Public Const RQX411_FWREV As Double = 38.01
    Public Const RQX411_DDPOS As Short = 6
    Public Const RQX411_FNAM As String = "RQX-411"
    Public Const RQX411_NAM As String = "RQX-411"
    Public Const RQX411 As Short = 6
    Public Const RQX411_I As Short = 6
    Public Const RQX411_RTYPE As Short = RQX411RDA
    Public Const RQX411_MODEL As Integer = &H1

    Public Const RQX411_INF_STR As String = "RQX-411  UHF Callbox"
    Public Const RQX411_INF_FWREV As Double = 54.01
    Public Const RQX411_INF_DDPOS As Short = 6
    Public Const RQX411_INF_FNAM As String = "RQX-411"
    Public Const RQX411_INF_NAM As String = "RQX-411"
    Public Const RQX411_INF As Short = 46
    Public Const RQX411_INF_I As Short = 46
    Public Const RQX411_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX411_INF_MODEL As Integer = &H1

    Public Const RQX411CA_STR As String = "RQX-411-CANADA   UHF Callbox"
    Public Const RQX411CA_FWREV As Double = 38.01
    Public Const RQX411CA_DDPOS As Short = 7
    Public Const RQX411CA_FNAM As String = "RQX-411-CANADA"
    Public Const RQX411CA_NAM As String = "RQX-411-CANADA"
    Public Const RQX411CA As Short = 7
    Public Const RQX411CA_I As Short = 7

    Public Const RQX411CA_RTYPE As Short = RQX411RDA
    Public Const RQX411CA_MODEL As Integer = &H41

    Public Const RQX411CA_INF_STR As String = "RQX-411-CANADA   UHF Callbox"
    Public Const RQX411CA_INF_FWREV As Double = 54.01
    Public Const RQX411CA_INF_DDPOS As Short = 7
    Public Const RQX411CA_INF_FNAM As String = "RQX-411-CANADA"
    Public Const RQX411CA_INF_NAM As String = "RQX-411-CANADA"
    Public Const RQX411CA_INF As Short = 47
    Public Const RQX411CA_INF_I As Short = 47
    Public Const RQX411CA_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX411CA_INF_MODEL As Integer = &H41

    Public Const RQX421XT_STR As String = "RQX-421-XT  UHF Callbox"
    Public Const RQX421XT_FWREV As Double = 38.01
    Public Const RQX421XT_DDPOS As Short = 8
    Public Const RQX421XT_FNAM As String = "RQX-421-XT"
    Public Const RQX421XT_NAM As String = "RQX-421-XT"
    Public Const RQX421XT As Short = 8
    Public Const RQX421XT_I As Short = 8
    Public Const RQX421XT_RTYPE As Short = RQX411RDA
    Public Const RQX421XT_MODEL As Integer = &HB

    Public Const RQX421XT_INF_STR As String = "RQX-421-XT  UHF Callbox"
    Public Const RQX421XT_INF_FWREV As Double = 54.01
    Public Const RQX421XT_INF_DDPOS As Short = 8
    Public Const RQX421XT_INF_FNAM As String = "RQX-421-XT"
    Public Const RQX421XT_INF_NAM As String = "RQX-421-XT"
    Public Const RQX421XT_INF As Short = 48
    Public Const RQX421XT_INF_I As Short = 48
    Public Const RQX421XT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX421XT_INF_MODEL As Integer = &HB

    Public Const RQX421CAXT_STR As String = "RQX-421-XT-CANADA   UHF Callbox"
    Public Const RQX421CAXT_FWREV As Double = 38.01
    Public Const RQX421CAXT_DDPOS As Short = 9
    Public Const RQX421CAXT_FNAM As String = "RQX-421-XT-CANADA"
    Public Const RQX421CAXT_NAM As String = "RQX-421-XT-CANADA"
    Public Const RQX421CAXT As Short = 9
    Public Const RQX421CAXT_I As Short = 9
    Public Const RQX421CAXT_RTYPE As Short = RQX411RDA
    Public Const RQX421CAXT_MODEL As Integer = &H4B

    Public Const RQX421CAXT_INF_STR As String = "RQX-421-XT-CANADA   UHF Callbox"
    Public Const RQX421CAXT_INF_FWREV As Double = 54.01
    Public Const RQX421CAXT_INF_DDPOS As Short = 9
    Public Const RQX421CAXT_INF_FNAM As String = "RQX-421-XT-CANADA"
    Public Const RQX421CAXT_INF_NAM As String = "RQX-421-XT-CANADA"
    Public Const RQX421CAXT_INF As Short = 49
    Public Const RQX421CAXT_INF_I As Short = 49
    Public Const RQX421CAXT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX421CAXT_INF_MODEL As Integer = &H4B

    Public Const RQX117_STR As String = "RQX-117  VHF Callbox"
    Public Const RQX117_FWREV As Double = 38.01
    Public Const RQX117_DDPOS As Short = 10
    Public Const RQX117_FNAM As String = "RQX-117"
    Public Const RQX117_NAM As String = "RQX-117"
    Public Const RQX117 As Short = 10
    Public Const RQX117_I As Short = 10
    Public Const RQX117_RTYPE As Short = RQX411RDA
    Public Const RQX117_MODEL As Integer = &H4


    Public Const RQX117_INF_STR As String = "RQX-117  VHF Callbox"
    Public Const RQX117_INF_FWREV As Double = 54.01
    Public Const RQX117_INF_DDPOS As Short = 10
    Public Const RQX117_INF_FNAM As String = "RQX-117"
    Public Const RQX117_INF_NAM As String = "RQX-117"
    Public Const RQX117_INF As Short = 50
    Public Const RQX117_INF_I As Short = 50
    Public Const RQX117_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX117_INF_MODEL As Integer = &H4


    Public Const RQX117M_STR As String = "RQX-117M  VHF Callbox"
    Public Const RQX117M_FWREV As Double = 38.01
    Public Const RQX117M_DDPOS As Short = 11
    Public Const RQX117M As Short = 11
    Public Const RQX117M_I As Short = 11
    Public Const RQX117M_FNAM As String = "RQX-117M"
    Public Const RQX117M_NAM As String = "RQX-117M"
    Public Const RQX117M_RTYPE As Short = RQX411RDA
    Public Const RQX117M_MODEL As Integer = &H14

    Public Const RQX117M_INF_STR As String = "RQX-117M  VHF Callbox"
    Public Const RQX117M_INF_FWREV As Double = 54.01
    Public Const RQX117M_INF_DDPOS As Short = 11
    Public Const RQX117M_INF As Short = 51
    Public Const RQX117M_INF_I As Short = 51
    Public Const RQX117M_INF_FNAM As String = "RQX-117M"
    Public Const RQX117M_INF_NAM As String = "RQX-117M"
    Public Const RQX117M_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX117M_INF_MODEL As Integer = &H14

    Public Const RQX117CA_STR As String = "RQX-117-CANADA   VHF Callbox"
    Public Const RQX117CA_FWREV As Double = 38.01
    Public Const RQX117CA_DDPOS As Short = 12
    Public Const RQX117CA_FNAM As String = "RQX-117-CANADA"
    Public Const RQX117CA_NAM As String = "RQX-117-CANADA"
    Public Const RQX117CA As Short = 12
    Public Const RQX117CA_I As Short = 12
    Public Const RQX117CA_RTYPE As Short = RQX411RDA
    Public Const RQX117CA_MODEL As Integer = &H44

    Public Const RQX117CA_INF_STR As String = "RQX-117-CANADA   VHF Callbox"
    Public Const RQX117CA_INF_FWREV As Double = 54.01
    Public Const RQX117CA_INF_DDPOS As Short = 12
    Public Const RQX117CA_INF_FNAM As String = "RQX-117-CANADA"
    Public Const RQX117CA_INF_NAM As String = "RQX-117-CANADA"
    Public Const RQX117CA_INF As Short = 52
    Public Const RQX117CA_INF_I As Short = 52
    Public Const RQX117CA_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX117CA_INF_MODEL As Integer = &H44

    Public Const RQX127XT_STR As String = "RQX-127-XT  VHF Callbox"
    Public Const RQX127XT_FWREV As Double = 38.01
    Public Const RQX127XT_DDPOS As Short = 13
    Public Const RQX127XT_FNAM As String = "RQX-127-XT"
    Public Const RQX127XT_NAM As String = "RQX-127-XT"
    Public Const RQX127XT As Short = 13
    Public Const RQX127XT_I As Short = 13
    Public Const RQX127XT_RTYPE As Short = RQX411RDA
    Public Const RQX127XT_MODEL As Integer = &HE

    Public Const RQX127XT_INF_STR As String = "RQX-127-XT  VHF Callbox"
    Public Const RQX127XT_INF_FWREV As Double = 54.01
    Public Const RQX127XT_INF_DDPOS As Short = 13
    Public Const RQX127XT_INF_FNAM As String = "RQX-127-XT"
    Public Const RQX127XT_INF_NAM As String = "RQX-127-XT"
    Public Const RQX127XT_INF As Short = 53
    Public Const RQX127XT_INF_I As Short = 53
    Public Const RQX127XT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX127XT_INF_MODEL As Integer = &HE

    Public Const RQX127HD_STR As String = "RQX-127-HD  VHF Callbox"
    Public Const RQX127HD_FWREV As Double = 54.02
    Public Const RQX127HD_DDPOS As Short = 14
    Public Const RQX127HD_FNAM As String = "RQX-127-HD"
    Public Const RQX127HD_NAM As String = "RQX-127-HD"
    ''' <summary>
    ''' The HD blocks without NX or DMR take ids 60 to 64 and use RQX411RDA_INF with _FWREV 54.02.
    ''' Unlike the XT models they have no separate base block at 38.01.
    ''' </summary>
    Public Const RQX127HD As Short = 60
    Public Const RQX127HD_I As Short = 60
    Public Const RQX127HD_RTYPE As Short = RQX411RDA_INF
    Public Const RQX127HD_MODEL As Integer = &HC

    Public Const RQX127MXT_STR As String = "RQX-127M-XT  VHF Callbox"
    Public Const RQX127MXT_FWREV As Double = 38.01
    Public Const RQX127MXT_DDPOS As Short = 15
    ''' <summary>
    ''' The id 14 keeps the XT numbering continuous (13, 14, 15), while _DDPOS skips to 15 because
    ''' RQX127HD has taken 14.
    ''' </summary>
    Public Const RQX127MXT As Short = 14
    Public Const RQX127MXT_I As Short = 14
    Public Const RQX127MXT_FNAM As String = "RQX-127M-XT"
    Public Const RQX127MXT_NAM As String = "RQX-127M-XT"
    Public Const RQX127MXT_RTYPE As Short = RQX411RDA
    Public Const RQX127MXT_MODEL As Integer = &H1E


    Public Const RQX127MXT_INF_STR As String = "RQX-127M-XT  VHF Callbox"
    Public Const RQX127MXT_INF_FWREV As Double = 54.01
    Public Const RQX127MXT_INF_DDPOS As Short = 15
    Public Const RQX127MXT_INF As Short = 54
    Public Const RQX127MXT_INF_I As Short = 54
    Public Const RQX127MXT_INF_FNAM As String = "RQX-127M-XT"
    Public Const RQX127MXT_INF_NAM As String = "RQX-127M-XT"
    Public Const RQX127MXT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX127MXT_INF_MODEL As Integer = &H1E

    Public Const RQX127MHD_STR As String = "RQX-127M-HD  VHF Callbox"
    Public Const RQX127MHD_FWREV As Double = 54.02
    Public Const RQX127MHD_DDPOS As Short = 16
    Public Const RQX127MHD As Short = 62
    Public Const RQX127MHD_I As Short = 62
    Public Const RQX127MHD_FNAM As String = "RQX-127M-HD"
    Public Const RQX127MHD_NAM As String = "RQX-127M-HD"
    Public Const RQX127MHD_RTYPE As Short = RQX411RDA_INF
    Public Const RQX127MHD_MODEL As Integer = &H1C




    Public Const RQX127CAXT_STR As String = "RQX-127-XT-CANADA   VHF Callbox"
    Public Const RQX127CAXT_FWREV As Double = 38.01
    Public Const RQX127CAXT_DDPOS As Short = 17
    Public Const RQX127CAXT_FNAM As String = "RQX-127-XT-CANADA"
    Public Const RQX127CAXT_NAM As String = "RQX-127-XT-CANADA"
    Public Const RQX127CAXT As Short = 15
    Public Const RQX127CAXT_I As Short = 15
    Public Const RQX127CAXT_RTYPE As Short = RQX411RDA
    Public Const RQX127CAXT_MODEL As Integer = &H4E


    Public Const RQX127CAXT_INF_STR As String = "RQX-127-XT-CANADA   VHF Callbox"
    Public Const RQX127CAXT_INF_FWREV As Double = 54.01
    Public Const RQX127CAXT_INF_DDPOS As Short = 17
    Public Const RQX127CAXT_INF_FNAM As String = "RQX-127-XT-CANADA"
    Public Const RQX127CAXT_INF_NAM As String = "RQX-127-XT-CANADA"
    Public Const RQX127CAXT_INF As Short = 55
    Public Const RQX127CAXT_INF_I As Short = 55
    Public Const RQX127CAXT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX127CAXT_INF_MODEL As Integer = &H4E

    Public Const RQX127CAHD_STR As String = "RQX-127-HD-CANADA   VHF Callbox"
    Public Const RQX127CAHD_FWREV As Double = 54.02
    Public Const RQX127CAHD_DDPOS As Short = 18
    Public Const RQX127CAHD As Short = 61
    Public Const RQX127CAHD_I As Short = 61
    Public Const RQX127CAHD_FNAM As String = "RQX-127-HD-CANADA"
    Public Const RQX127CAHD_NAM As String = "RQX-127-HD-CANADA"
    Public Const RQX127CAHD_RTYPE As Short = RQX411RDA_INF
    Public Const RQX127CAHD_MODEL As Integer = &H4C

    Public Const RQX417_STR As String = "RQX-417  UHF Callbox"
    Public Const RQX417_FWREV As Double = 38.01
    Public Const RQX417_DDPOS As Short = 19
    Public Const RQX417_FNAM As String = "RQX-417"
    Public Const RQX417_NAM As String = "RQX-417"
    Public Const RQX417 As Short = 16
    Public Const RQX417_I As Short = 16
    Public Const RQX417_RTYPE As Short = RQX411RDA
    Public Const RQX417_MODEL As Integer = &H5

    Public Const RQX417_INF_STR As String = "RQX-417  UHF Callbox"
    Public Const RQX417_INF_FWREV As Double = 54.01
    Public Const RQX417_INF_DDPOS As Short = 19
    Public Const RQX417_INF_FNAM As String = "RQX-417"
    Public Const RQX417_INF_NAM As String = "RQX-417"
    Public Const RQX417_INF As Short = 56
    Public Const RQX417_INF_I As Short = 56
    Public Const RQX417_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX417_INF_MODEL As Integer = &H5

    Public Const RQX417CA_STR As String = "RQX-417-CANADA   UHF Callbox"
    Public Const RQX417CA_FWREV As Double = 38.01
    Public Const RQX417CA_DDPOS As Short = 20
    Public Const RQX417CA_FNAM As String = "RQX-417-CANADA"
    Public Const RQX417CA_NAM As String = "RQX-417-CANADA"
    Public Const RQX417CA As Short = 17
    Public Const RQX417CA_I As Short = 17
    Public Const RQX417CA_RTYPE As Short = RQX411RDA
    Public Const RQX417CA_MODEL As Integer = &H45

    Public Const RQX417CA_INF_STR As String = "RQX-417-CANADA   UHF Callbox"
    Public Const RQX417CA_INF_FWREV As Double = 54.01
    Public Const RQX417CA_INF_DDPOS As Short = 20
    Public Const RQX417CA_INF_FNAM As String = "RQX-417-CANADA"
    Public Const RQX417CA_INF_NAM As String = "RQX-417-CANADA"
    Public Const RQX417CA_INF As Short = 57
    Public Const RQX417CA_INF_I As Short = 57
    Public Const RQX417CA_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX417CA_INF_MODEL As Integer = &H45



    Public Const RQX427XT_STR As String = "RQX-427-XT  UHF Callbox"
    Public Const RQX427XT_FWREV As Double = 38.01
    Public Const RQX427XT_DDPOS As Short = 21
    Public Const RQX427XT_FNAM As String = "RQX-427-XT"
    Public Const RQX427XT_NAM As String = "RQX-427-XT"
    Public Const RQX427XT As Short = 18
    Public Const RQX427XT_I As Short = 18
    Public Const RQX427XT_RTYPE As Short = RQX411RDA
    Public Const RQX427XT_MODEL As Integer = &HF

    Public Const RQX427XT_INF_STR As String = "RQX-427-XT  UHF Callbox"
    Public Const RQX427XT_INF_FWREV As Double = 54.01
    Public Const RQX427XT_INF_DDPOS As Short = 21
    Public Const RQX427XT_INF_FNAM As String = "RQX-427-XT"
    Public Const RQX427XT_INF_NAM As String = "RQX-427-XT"
    Public Const RQX427XT_INF As Short = 58
    Public Const RQX427XT_INF_I As Short = 58
    Public Const RQX427XT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX427XT_INF_MODEL As Integer = &HF


    Public Const RQX427HD_STR As String = "RQX-427-HD  UHF Callbox"
    Public Const RQX427HD_FWREV As Double = 54.02
    Public Const RQX427HD_DDPOS As Short = 22
    Public Const RQX427HD_FNAM As String = "RQX-427-HD"
    Public Const RQX427HD_NAM As String = "RQX-427-HD"
    Public Const RQX427HD As Short = 63
    Public Const RQX427HD_I As Short = 63
    Public Const RQX427HD_RTYPE As Short = RQX411RDA_INF
    Public Const RQX427HD_MODEL As Integer = &HD


    Public Const RQX427CAXT_STR As String = "RQX-427-XT-CANADA   UHF Callbox"
    Public Const RQX427CAXT_FWREV As Double = 38.01
    Public Const RQX427CAXT_DDPOS As Short = 23
    Public Const RQX427CAXT_FNAM As String = "RQX-427-XT-CANADA"
    Public Const RQX427CAXT_NAM As String = "RQX-427-XT-CANADA"
    Public Const RQX427CAXT As Short = 19
    Public Const RQX427CAXT_I As Short = 19
    Public Const RQX427CAXT_RTYPE As Short = RQX411RDA
    Public Const RQX427CAXT_MODEL As Integer = &H4F

    Public Const RQX427CAXT_INF_STR As String = "RQX-427-XT-CANADA   UHF Callbox"
    Public Const RQX427CAXT_INF_FWREV As Double = 54.01
    Public Const RQX427CAXT_INF_DDPOS As Short = 23
    Public Const RQX427CAXT_INF_FNAM As String = "RQX-427-XT-CANADA"
    Public Const RQX427CAXT_INF_NAM As String = "RQX-427-XT-CANADA"
    Public Const RQX427CAXT_INF As Short = 59
    Public Const RQX427CAXT_INF_I As Short = 59
    Public Const RQX427CAXT_INF_RTYPE As Short = RQX411RDA_INF
    Public Const RQX427CAXT_INF_MODEL As Integer = &H4F

    Public Const RQX427CAHD_STR As String = "RQX-427-HD-CANADA   UHF Callbox"
    Public Const RQX427CAHD_FWREV As Double = 54.02
    Public Const RQX427CAHD_DDPOS As Short = 24
    Public Const RQX427CAHD As Short = 64
    Public Const RQX427CAHD_I As Short = 64
    Public Const RQX427CAHD_FNAM As String = "RQX-427-HD-CANADA"
    Public Const RQX427CAHD_NAM As String = "RQX-427-HD-CANADA"
    Public Const RQX427CAHD_RTYPE As Short = RQX411RDA_INF
    Public Const RQX427CAHD_MODEL As Integer = &H4D


    ' added 07/20/16 to support NXDN project
    Public Const RQX117NX_STR As String = "RQX-117NX  VHF Callbox"
    ''' <summary>
    ''' Every NX block has _FWREV 41.01 and _RTYPE RQX411RDA_NX. Their _DDPOS values run 26 to 35,
    ''' and neither 25 nor 36 is used by any block here.
    ''' </summary>
    Public Const RQX117NX_FWREV As Double = 41.01
    Public Const RQX117NX_DDPOS As Short = 26
    Public Const RQX117NX_FNAM As String = "RQX-117NX"
    Public Const RQX117NX_NAM As String = "RQX-117NX"
    ''' <summary>
    ''' The ids of the NX base and XT variants run 21 to 28. The two NX HD variants use 65 and 66,
    ''' in the block of higher ids.
    ''' </summary>
    Public Const RQX117NX As Short = 21
    Public Const RQX117NX_I As Short = 21
    Public Const RQX117NX_RTYPE As Short = RQX411RDA_NX
    ''' <summary>
    ''' &amp;H84 is also the _MODEL of RQX117DMR and RQX117DMR_PWM. Matching NX, DMR and PWM models
    ''' of the same size share one model code, so only _RTYPE and _FWREV can separate them.
    ''' </summary>
    Public Const RQX117NX_MODEL As Integer = &H84

    Public Const RQX117CANX_STR As String = "RQX-117NX-CANADA   VHF Callbox"
    Public Const RQX117CANX_FWREV As Double = 41.01
    Public Const RQX117CANX_DDPOS As Short = 27
    Public Const RQX117CANX_FNAM As String = "RQX-117NX-CANADA"
    Public Const RQX117CANX_NAM As String = "RQX-117NX-CANADA"
    Public Const RQX117CANX As Short = 22
    Public Const RQX117CANX_I As Short = 22
    Public Const RQX117CANX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX117CANX_MODEL As Integer = &HC4

    Public Const RQX117XTNX_STR As String = "RQX-117NX-XT  VHF Callbox"
    Public Const RQX117XTNX_FWREV As Double = 41.01
    Public Const RQX117XTNX_DDPOS As Short = 28
    Public Const RQX117XTNX_FNAM As String = "RQX-117NX-XT"
    Public Const RQX117XTNX_NAM As String = "RQX-117NX-XT"
    Public Const RQX117XTNX As Short = 23
    Public Const RQX117XTNX_I As Short = 23
    Public Const RQX117XTNX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX117XTNX_MODEL As Integer = &H86

    Public Const RQX117CAXTNX_STR As String = "RQX-117NX-XT-CANADA   VHF Callbox"
    Public Const RQX117CAXTNX_FWREV As Double = 41.01
    Public Const RQX117CAXTNX_DDPOS As Short = 29
    Public Const RQX117CAXTNX_FNAM As String = "RQX-117NX-XT-CANADA"
    Public Const RQX117CAXTNX_NAM As String = "RQX-117NX-XT-CANADA"
    Public Const RQX117CAXTNX As Short = 24
    Public Const RQX117CAXTNX_I As Short = 24
    Public Const RQX117CAXTNX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX117CAXTNX_MODEL As Integer = &HC6

    Public Const RQX417NX_STR As String = "RQX-417NX  UHF Callbox"
    Public Const RQX417NX_FWREV As Double = 41.01
    Public Const RQX417NX_DDPOS As Short = 30
    Public Const RQX417NX_FNAM As String = "RQX-417NX"
    Public Const RQX417NX_NAM As String = "RQX-417NX"
    Public Const RQX417NX As Short = 25
    Public Const RQX417NX_I As Short = 25
    Public Const RQX417NX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX417NX_MODEL As Integer = &H85

    Public Const RQX417CANX_STR As String = "RQX-417NX-CANADA   UHF Callbox"
    Public Const RQX417CANX_FWREV As Double = 41.01
    Public Const RQX417CANX_DDPOS As Short = 31
    Public Const RQX417CANX_FNAM As String = "RQX-417NX-CANADA"
    Public Const RQX417CANX_NAM As String = "RQX-417NX-CANADA"
    Public Const RQX417CANX As Short = 26
    Public Const RQX417CANX_I As Short = 26
    Public Const RQX417CANX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX417CANX_MODEL As Integer = &HC5

    Public Const RQX417XTNX_STR As String = "RQX-417NX-XT  UHF Callbox"
    Public Const RQX417XTNX_FWREV As Double = 41.01
    Public Const RQX417XTNX_DDPOS As Short = 32
    Public Const RQX417XTNX_FNAM As String = "RQX-417NX-XT"
    Public Const RQX417XTNX_NAM As String = "RQX-417NX-XT"
    Public Const RQX417XTNX As Short = 27
    Public Const RQX417XTNX_I As Short = 27
    Public Const RQX417XTNX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX417XTNX_MODEL As Integer = &H87

    Public Const RQX417HDNX_STR As String = "RQX-417NX-HD  UHF Callbox"
    Public Const RQX417HDNX_FWREV As Double = 41.01
    Public Const RQX417HDNX_DDPOS As Short = 33
    Public Const RQX417HDNX_FNAM As String = "RQX-417NX-HD"
    Public Const RQX417HDNX_NAM As String = "RQX-417NX-HD"
    ''' <summary>
    ''' The id 65 places this HD variant after the HD ids 60 to 64, not among the NX ids 21 to 28.
    ''' </summary>
    Public Const RQX417HDNX As Short = 65
    Public Const RQX417HDNX_I As Short = 65
    Public Const RQX417HDNX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX417HDNX_MODEL As Integer = &H8D

    Public Const RQX417CAXTNX_STR As String = "RQX-417NX-XT-CANADA   UHF Callbox"
    Public Const RQX417CAXTNX_FWREV As Double = 41.01
    Public Const RQX417CAXTNX_DDPOS As Short = 34
    Public Const RQX417CAXTNX_FNAM As String = "RQX-417NX-XT-CANADA"
    Public Const RQX417CAXTNX_NAM As String = "RQX-417NX-XT-CANADA"
    Public Const RQX417CAXTNX As Short = 28
    Public Const RQX417CAXTNX_I As Short = 28
    Public Const RQX417CAXTNX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX417CAXTNX_MODEL As Integer = &HC7

    Public Const RQX417CAHDNX_STR As String = "RQX-417NX-HD-CANADA   UHF Callbox"
    Public Const RQX417CAHDNX_FWREV As Double = 41.01
    Public Const RQX417CAHDNX_DDPOS As Short = 35
    Public Const RQX417CAHDNX_FNAM As String = "RQX-417NX-HD-CANADA"
    Public Const RQX417CAHDNX_NAM As String = "RQX-417NX-HD-CANADA"
    Public Const RQX417CAHDNX As Short = 66
    Public Const RQX417CAHDNX_I As Short = 66
    Public Const RQX417CAHDNX_RTYPE As Short = RQX411RDA_NX
    Public Const RQX417CAHDNX_MODEL As Integer = &HCD

    ' mods 08/17/17 to support DMR/3125 program
    Public Const RQX117DMR_STR As String = "RQX-117DMR  VHF Callbox"
    ''' <summary>
    ''' Every DMR block has _FWREV 43.0 and _RTYPE RQX411RDA_DMR. Their _DDPOS values run 37 to 46,
    ''' one for each variant.
    ''' </summary>
    Public Const RQX117DMR_FWREV As Double = 43.0
    Public Const RQX117DMR_DDPOS As Short = 37
    Public Const RQX117DMR_FNAM As String = "RQX-117DMR"
    Public Const RQX117DMR_NAM As String = "RQX-117DMR"
    ''' <summary>
    ''' The plain DMR ids run 30 to 37. The two DMR HD variants take the otherwise unused ids 20 and
    ''' 29, which lie in the gaps below the NX range and just after it.
    ''' </summary>
    Public Const RQX117DMR As Short = 30
    Public Const RQX117DMR_I As Short = 30
    Public Const RQX117DMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117DMR_MODEL As Integer = &H84

    Public Const RQX117CADMR_STR As String = "RQX-117DMR-CANADA   VHF Callbox"
    Public Const RQX117CADMR_FWREV As Double = 43.0
    Public Const RQX117CADMR_DDPOS As Short = 38
    Public Const RQX117CADMR_FNAM As String = "RQX-117DMR-CANADA"
    Public Const RQX117CADMR_NAM As String = "RQX-117DMR-CANADA"
    Public Const RQX117CADMR As Short = 31
    Public Const RQX117CADMR_I As Short = 31
    Public Const RQX117CADMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117CADMR_MODEL As Integer = &HC4

    Public Const RQX117XTDMR_STR As String = "RQX-117DMR-XT  VHF Callbox"
    Public Const RQX117XTDMR_FWREV As Double = 43.0
    Public Const RQX117XTDMR_DDPOS As Short = 39
    Public Const RQX117XTDMR_FNAM As String = "RQX-117DMR-XT"
    Public Const RQX117XTDMR_NAM As String = "RQX-117DMR-XT"
    Public Const RQX117XTDMR As Short = 32
    Public Const RQX117XTDMR_I As Short = 32
    Public Const RQX117XTDMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117XTDMR_MODEL As Integer = &H86

    Public Const RQX117CAXTDMR_STR As String = "RQX-117DMR-XT-CANADA   VHF Callbox"
    Public Const RQX117CAXTDMR_FWREV As Double = 43.0
    Public Const RQX117CAXTDMR_DDPOS As Short = 40
    Public Const RQX117CAXTDMR_FNAM As String = "RQX-117DMR-XT-CANADA"
    Public Const RQX117CAXTDMR_NAM As String = "RQX-117DMR-XT-CANADA"
    Public Const RQX117CAXTDMR As Short = 33
    Public Const RQX117CAXTDMR_I As Short = 33
    Public Const RQX117CAXTDMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117CAXTDMR_MODEL As Integer = &HC6

    Public Const RQX417DMR_STR As String = "RQX-417DMR  UHF Callbox"
    Public Const RQX417DMR_FWREV As Double = 43.0
    Public Const RQX417DMR_DDPOS As Short = 41
    Public Const RQX417DMR_FNAM As String = "RQX-417DMR"
    Public Const RQX417DMR_NAM As String = "RQX-417DMR"
    Public Const RQX417DMR As Short = 34
    Public Const RQX417DMR_I As Short = 34
    Public Const RQX417DMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417DMR_MODEL As Integer = &H85

    Public Const RQX417CADMR_STR As String = "RQX-417DMR-CANADA   UHF Callbox"
    Public Const RQX417CADMR_FWREV As Double = 43.0
    Public Const RQX417CADMR_DDPOS As Short = 42
    Public Const RQX417CADMR_FNAM As String = "RQX-417DMR-CANADA"
    Public Const RQX417CADMR_NAM As String = "RQX-417DMR-CANADA"
    Public Const RQX417CADMR As Short = 35
    Public Const RQX417CADMR_I As Short = 35
    Public Const RQX417CADMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417CADMR_MODEL As Integer = &HC5

    Public Const RQX417XTDMR_STR As String = "RQX-417DMR-XT  UHF Callbox"
    Public Const RQX417XTDMR_FWREV As Double = 43.0
    Public Const RQX417XTDMR_DDPOS As Short = 43
    Public Const RQX417XTDMR_FNAM As String = "RQX-417DMR-XT"
    Public Const RQX417XTDMR_NAM As String = "RQX-417DMR-XT"
    Public Const RQX417XTDMR As Short = 36
    Public Const RQX417XTDMR_I As Short = 36
    Public Const RQX417XTDMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417XTDMR_MODEL As Integer = &H87

    Public Const RQX417HDDMR_STR As String = "RQX-417DMR-HD  UHF Callbox"
    Public Const RQX417HDDMR_FWREV As Double = 43.0
    Public Const RQX417HDDMR_DDPOS As Short = 44
    Public Const RQX417HDDMR_FNAM As String = "RQX-417DMR-HD"
    Public Const RQX417HDDMR_NAM As String = "RQX-417DMR-HD"
    ''' <summary>
    ''' Id 20 fills the gap between the last base id 19 and the first NX id 21.
    ''' </summary>
    Public Const RQX417HDDMR As Short = 20
    Public Const RQX417HDDMR_I As Short = 20
    Public Const RQX417HDDMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417HDDMR_MODEL As Integer = &H8D

    Public Const RQX417CAXTDMR_STR As String = "RQX-417DMR-XT-CANADA   UHF Callbox"
    Public Const RQX417CAXTDMR_FWREV As Double = 43.0
    Public Const RQX417CAXTDMR_DDPOS As Short = 45
    Public Const RQX417CAXTDMR_FNAM As String = "RQX-417DMR-XT-CANADA"
    Public Const RQX417CAXTDMR_NAM As String = "RQX-417DMR-XT-CANADA"
    Public Const RQX417CAXTDMR As Short = 37
    Public Const RQX417CAXTDMR_I As Short = 37
    Public Const RQX417CAXTDMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417CAXTDMR_MODEL As Integer = &HC7

    Public Const RQX417CAHDDMR_STR As String = "RQX-417DMR-HD-CANADA   UHF Callbox"
    Public Const RQX417CAHDDMR_FWREV As Double = 43.0
    Public Const RQX417CAHDDMR_DDPOS As Short = 46
    Public Const RQX417CAHDDMR_FNAM As String = "RQX-417DMR-HD-CANADA"
    Public Const RQX417CAHDDMR_NAM As String = "RQX-417DMR-HD-CANADA"
    ''' <summary>
    ''' Id 29 fills the gap between the last NX id 28 and the first DMR id 30.
    ''' </summary>
    Public Const RQX417CAHDDMR As Short = 29
    Public Const RQX417CAHDDMR_I As Short = 29
    Public Const RQX417CAHDDMR_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417CAHDDMR_MODEL As Integer = &HCD

    Public Const RQX117DMR_PWM_STR As String = "RQX-117DMR  VHF Callbox"
    ''' <summary>
    ''' The _PWM blocks match their DMR twins in _STR, _DDPOS, names, _RTYPE and _MODEL. Only _FWREV
    ''' (43.5 against 43.0) and the id differ, so those two values are what tell a PWM model apart.
    ''' </summary>
    Public Const RQX117DMR_PWM_FWREV As Double = 43.5
    Public Const RQX117DMR_PWM_DDPOS As Short = 37
    Public Const RQX117DMR_PWM_FNAM As String = "RQX-117DMR"
    Public Const RQX117DMR_PWM_NAM As String = "RQX-117DMR"
    ''' <summary>
    ''' The _PWM ids are 38 and 39, followed by 69 to 74 for the remaining variants and 67 and 68
    ''' for the HD variants. They are not one contiguous range.
    ''' </summary>
    Public Const RQX117DMR_PWM As Short = 38
    Public Const RQX117DMR_PWM_I As Short = 38
    Public Const RQX117DMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117DMR_PWM_MODEL As Integer = &H84

    Public Const RQX117CADMR_PWM_STR As String = "RQX-117DMR-CANADA   VHF Callbox"
    Public Const RQX117CADMR_PWM_FWREV As Double = 43.5
    Public Const RQX117CADMR_PWM_DDPOS As Short = 38
    Public Const RQX117CADMR_PWM_FNAM As String = "RQX-117DMR-CANADA"
    Public Const RQX117CADMR_PWM_NAM As String = "RQX-117DMR-CANADA"
    Public Const RQX117CADMR_PWM As Short = 39
    Public Const RQX117CADMR_PWM_I As Short = 39
    Public Const RQX117CADMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117CADMR_PWM_MODEL As Integer = &HC4

    Public Const RQX117XTDMR_PWM_STR As String = "RQX-117DMR-XT  VHF Callbox"
    Public Const RQX117XTDMR_PWM_FWREV As Double = 43.5
    Public Const RQX117XTDMR_PWM_DDPOS As Short = 39
    Public Const RQX117XTDMR_PWM_FNAM As String = "RQX-117DMR-XT"
    Public Const RQX117XTDMR_PWM_NAM As String = "RQX-117DMR-XT"
    Public Const RQX117XTDMR_PWM As Short = 69
    Public Const RQX117XTDMR_PWM_I As Short = 69
    Public Const RQX117XTDMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117XTDMR_PWM_MODEL As Integer = &H86

    Public Const RQX117CAXTDMR_PWM_STR As String = "RQX-117DMR-XT-CANADA   VHF Callbox"
    Public Const RQX117CAXTDMR_PWM_FWREV As Double = 43.5
    Public Const RQX117CAXTDMR_PWM_DDPOS As Short = 40
    Public Const RQX117CAXTDMR_PWM_FNAM As String = "RQX-117DMR-XT-CANADA"
    Public Const RQX117CAXTDMR_PWM_NAM As String = "RQX-117DMR-XT-CANADA"
    Public Const RQX117CAXTDMR_PWM As Short = 70
    Public Const RQX117CAXTDMR_PWM_I As Short = 70
    Public Const RQX117CAXTDMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX117CAXTDMR_PWM_MODEL As Integer = &HC6

    Public Const RQX417DMR_PWM_STR As String = "RQX-417DMR  UHF Callbox"
    Public Const RQX417DMR_PWM_FWREV As Double = 43.5
    Public Const RQX417DMR_PWM_DDPOS As Short = 41
    Public Const RQX417DMR_PWM_FNAM As String = "RQX-417DMR"
    Public Const RQX417DMR_PWM_NAM As String = "RQX-417DMR"
    Public Const RQX417DMR_PWM As Short = 71
    Public Const RQX417DMR_PWM_I As Short = 71
    Public Const RQX417DMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417DMR_PWM_MODEL As Integer = &H85

    Public Const RQX417CADMR_PWM_STR As String = "RQX-417DMR-CANADA   UHF Callbox"
    Public Const RQX417CADMR_PWM_FWREV As Double = 43.5
    Public Const RQX417CADMR_PWM_DDPOS As Short = 42
    Public Const RQX417CADMR_PWM_FNAM As String = "RQX-417DMR-CANADA"
    Public Const RQX417CADMR_PWM_NAM As String = "RQX-417DMR-CANADA"
    Public Const RQX417CADMR_PWM As Short = 72
    Public Const RQX417CADMR_PWM_I As Short = 72
    Public Const RQX417CADMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417CADMR_PWM_MODEL As Integer = &HC5

    Public Const RQX417XTDMR_PWM_STR As String = "RQX-417DMR-XT  UHF Callbox"
    Public Const RQX417XTDMR_PWM_FWREV As Double = 43.5
    Public Const RQX417XTDMR_PWM_DDPOS As Short = 43
    Public Const RQX417XTDMR_PWM_FNAM As String = "RQX-417DMR-XT"
    Public Const RQX417XTDMR_PWM_NAM As String = "RQX-417DMR-XT"
    Public Const RQX417XTDMR_PWM As Short = 73
    Public Const RQX417XTDMR_PWM_I As Short = 73
    Public Const RQX417XTDMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417XTDMR_PWM_MODEL As Integer = &H87

    Public Const RQX417HDDMR_PWM_STR As String = "RQX-417DMR-HD  UHF Callbox"
    Public Const RQX417HDDMR_PWM_FWREV As Double = 43.5
    Public Const RQX417HDDMR_PWM_DDPOS As Short = 44
    Public Const RQX417HDDMR_PWM_FNAM As String = "RQX-417DMR-HD"
    Public Const RQX417HDDMR_PWM_NAM As String = "RQX-417DMR-HD"
    Public Const RQX417HDDMR_PWM As Short = 67
    Public Const RQX417HDDMR_PWM_I As Short = 67
    Public Const RQX417HDDMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417HDDMR_PWM_MODEL As Integer = &H8D

    Public Const RQX417CAXTDMR_PWM_STR As String = "RQX-417DMR-XT-CANADA   UHF Callbox"
    Public Const RQX417CAXTDMR_PWM_FWREV As Double = 43.5
    Public Const RQX417CAXTDMR_PWM_DDPOS As Short = 45
    Public Const RQX417CAXTDMR_PWM_FNAM As String = "RQX-417DMR-XT-CANADA"
    Public Const RQX417CAXTDMR_PWM_NAM As String = "RQX-417DMR-XT-CANADA"
    Public Const RQX417CAXTDMR_PWM As Short = 74
    Public Const RQX417CAXTDMR_PWM_I As Short = 74
    Public Const RQX417CAXTDMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417CAXTDMR_PWM_MODEL As Integer = &HC7

    Public Const RQX417CAHDDMR_PWM_STR As String = "RQX-417DMR-HD-CANADA   UHF Callbox"
    Public Const RQX417CAHDDMR_PWM_FWREV As Double = 43.5
    Public Const RQX417CAHDDMR_PWM_DDPOS As Short = 46
    Public Const RQX417CAHDDMR_PWM_FNAM As String = "RQX-417DMR-HD-CANADA"
    Public Const RQX417CAHDDMR_PWM_NAM As String = "RQX-417DMR-HD-CANADA"
    Public Const RQX417CAHDDMR_PWM As Short = 68
    Public Const RQX417CAHDDMR_PWM_I As Short = 68
    Public Const RQX417CAHDDMR_PWM_RTYPE As Short = RQX411RDA_DMR
    Public Const RQX417CAHDDMR_PWM_MODEL As Integer = &HCD


    ' frequency ranges
    Public Const UHF_BAND As Short = 0
    ''' <summary>
    ''' UHF_BAND is 0 and VHF_BAND is 1. A Short field that has never been set therefore reads as
    ''' UHF.
    ''' </summary>
    Public Const VHF_BAND As Short = 1

    ' Power settings option
    Public Const NoPwrSet As Short = 0
    Public Const HiLoPerChan As Short = 1

    ' Companding Option
    Public Const NoCompand As Short = 0
    Public Const RadioCompand As Short = 1

    ' process subtype
    Public Const ATMEGA8 As Short = 2
    ''' <summary>
    ''' These subtype codes are not in numeric order in the source: MOTGR8 is 1, ATMEGA8 is 2 and
    ''' MOTAP16 is 3. The value 4 has no name, and the list then resumes at KL27 = 5.
    ''' </summary>
    Public Const MOTGR8 As Short = 1
    Public Const MOTAP16 As Short = 3
    Public Const KL27 As Short = 5
    ''' <summary>
    ''' Has the same value as ProcessorType.CY8C6 in the enum above, so comparing ProcType against
    ''' either one gives the same result.
    ''' </summary>
    Public Const CY8C6 As Short = 6


    ''' <summary>
    ''' Declared as a Const Short, so it is fixed at compile time and cannot be changed while the
    ''' program runs.
    ''' </summary>
    Public Const RadioListSize As Short = 93
    Public SearchResult As Short

    '******************************
    ' Add here new radio model when created
    ' make the string, 2 places needed, fwrev 4 places and then add the RadioList item structure
    '*******************************
    'ALWAYS modify paraleely Globals.vb and RQX336_Module.vb

    Public IniData As IniDataType
    ''' <summary>
    ''' Shares IniDataType with IniData, which lets a working copy be edited separately before the
    ''' two are swapped or compared.
    ''' </summary>
    Public TempIniData As IniDataType

    ' mirrors the command packet definition
    Public DestRadio As Radio2DataType

    ''' <summary>
    ''' Has the same type as DestRadio, so a source and a destination record can be held side by
    ''' side in the same packet layout.
    ''' </summary>
    Public SourceRadio2 As Radio2DataType

    Public AudioData As AudioDataType

    Public P_Data As Print_Data

End Module
