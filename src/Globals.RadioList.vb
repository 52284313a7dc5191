' Fills the model picker on frmMain and the module-level RadioList table with per-model settings.
' LoadRadioList first clears frmMain.cmbType and inserts 47 rows, numbered 0 to 46. Rows 25 and 36
' are banner rows. It then writes one record per table slot: names, firmware revision, picker row,
' type codes and feature flags. Each record's DropDownPos ties it back to a picker row, and
' several records share a row while differing in fwrev, RadioType, ProcType and FamilyType. Only
' the slots named in the routine are written; every other RadioList slot keeps whatever it held
' before the call.
Partial Module Globals

    ''' <summary>
    ''' The picker rows are built by Insert with indices 0, 1, 2 and so on in order, right after
    ''' Clear. ComboBox.Items.Insert throws ArgumentOutOfRangeException when the index is past the
    ''' current count, so the sequence must stay unbroken from 0. Adding a row in the middle shifts
    ''' every later row, so every DropDownPos at or above that row must then be raised by one.
    ''' RadioList must already be large enough for every index used here. The routine touches a form
    ''' control, so the usual WinForms rule applies: call it on the UI thread.
    ''' </summary>
    Public Sub LoadRadioList()

        'show radio types in drop down list
        frmMain.cmbType.Items.Clear()

        'a00        'RQX-111
        frmMain.cmbType.Items.Insert(0, "RQX-111  VHF Callbox")
        'a01        'RQX-111M
        frmMain.cmbType.Items.Insert(1, "RQX-111M  VHF Callbox")
        'a02        'RQX-111-CANADA
        frmMain.cmbType.Items.Insert(2, "RQX-111-CANADA   VHF Callbox")
        'a03        'RQX-121-XT
        frmMain.cmbType.Items.Insert(3, "RQX-121-XT  VHF Callbox")
        'a04        'RQX-121M-XT
        frmMain.cmbType.Items.Insert(4, "RQX-121M-XT  VHF Callbox")
        'a05        'RQX-121-XT-CANADA
        frmMain.cmbType.Items.Insert(5, "RQX-121-XT-CANADA   VHF Callbox")
        'a06        'RQX-411
        frmMain.cmbType.Items.Insert(6, "RQX-411  UHF Callbox")
        'a07        'RQX-411-CANADA
        frmMain.cmbType.Items.Insert(7, "RQX-411-CANADA   UHF Callbox")
        'a08        'RQX-421-XT
        frmMain.cmbType.Items.Insert(8, "RQX-421-XT  UHF Callbox")
        'a09        'RQX-421-XT-CANADA
        frmMain.cmbType.Items.Insert(9, "RQX-421-XT-CANADA   UHF Callbox")
        'a10        'RQX-117
        frmMain.cmbType.Items.Insert(10, "RQX-117  VHF Callbox")
        'a11        'RQX-117M
        frmMain.cmbType.Items.Insert(11, "RQX-117M  VHF Callbox")
        'a12        'RQX-117-CANADA
        frmMain.cmbType.Items.Insert(12, "RQX-117-CANADA   VHF Callbox")
        'a13        'RQX-127-XT
        frmMain.cmbType.Items.Insert(13, "RQX-127-XT  VHF Callbox")
        'a14        'RQX-127-HD
        frmMain.cmbType.Items.Insert(14, RQX127HD_STR)
        'a15        'RQX-127M-XT
        frmMain.cmbType.Items.Insert(15, "RQX-127M-XT  VHF Callbox")
        'a16        'RQX-127M-HD
        frmMain.cmbType.Items.Insert(16, RQX127MHD_STR)
        'a17        'RQX-127-XT-CANADA
        frmMain.cmbType.Items.Insert(17, "RQX-127-XT-CANADA   VHF Callbox")
        'a18        'RQX-127-HD-CANADA
        frmMain.cmbType.Items.Insert(18, RQX127CAHD_STR)
        'a19        'RQX-417
        frmMain.cmbType.Items.Insert(19, "RQX-417  UHF Callbox")
        'a20        'RQX-417-CANADA
        frmMain.cmbType.Items.Insert(20, "RQX-417-CANADA   UHF Callbox")
        'a21        'RQX-427-XT
        frmMain.cmbType.Items.Insert(21, "RQX-427-XT  UHF Callbox")
        'a22        'RQX-427-HD
        frmMain.cmbType.Items.Insert(22, RQX427HD_STR)
        'a23        'RQX-427-XT-CANADA
        frmMain.cmbType.Items.Insert(23, "RQX-427-XT-CANADA   UHF Callbox")
        'a24        'RQX-427-HD-CANADA
        frmMain.cmbType.Items.Insert(24, RQX427CAHD_STR)
        'a25
        frmMain.cmbType.Items.Insert(25, "***************** START OF NXDN RADIOS *****************")
        'a26        'RQX-117NX
        frmMain.cmbType.Items.Insert(26, RQX117NX_STR)
        'a27        'RQX-117NX-CANADA
        frmMain.cmbType.Items.Insert(27, RQX117CANX_STR)
        'a28        'RQX-117NX-XT
        frmMain.cmbType.Items.Insert(28, RQX117XTNX_STR)
        'a29        'RQX-117NX-XT-CANADA
        frmMain.cmbType.Items.Insert(29, RQX117CAXTNX_STR)
        'a30        'RQX-417NX
        frmMain.cmbType.Items.Insert(30, RQX417NX_STR)
        'a31        'RQX-417NX-CANADA
        frmMain.cmbType.Items.Insert(31, RQX417CANX_STR)
        'a32        'RQX-417NX-XT
        frmMain.cmbType.Items.Insert(32, RQX417XTNX_STR)
        'a33        'RQX-417NX-HD
        frmMain.cmbType.Items.Insert(33, RQX417HDNX_STR)
        'a34        'RQX-417NX-XT-CANADA
        frmMain.cmbType.Items.Insert(34, RQX417CAXTNX_STR)
        'a35        'RQX-417NX-HD-CANADA
        frmMain.cmbType.Items.Insert(35, RQX417CAHDNX_STR)
        'a36
        frmMain.cmbType.Items.Insert(36, "***************** START OF DMR RADIOS ******************")
        'a37        'RQX-117DMR
        frmMain.cmbType.Items.Insert(37, "RQX-117DMR  VHF Callbox")
        'a38        'RQX-117DMR-CANADA
        frmMain.cmbType.Items.Insert(38, "RQX-117DMR-CANADA   VHF Callbox")
        'a39        'RQX-117DMR-XT
        frmMain.cmbType.Items.Insert(39, "RQX-117DMR-XT  VHF Callbox")
        'a40        'RQX-117DMR-XT-CANADA
        frmMain.cmbType.Items.Insert(40, "RQX-117DMR-XT-CANADA   VHF Callbox")
        'a41        'RQX-417DMR
        frmMain.cmbType.Items.Insert(41, "RQX-417DMR  UHF Callbox")
        'a42        'RQX-417DMR-CANADA
        frmMain.cmbType.Items.Insert(42, "RQX-417DMR-CANADA   UHF Callbox")
        'a43        'RQX-417DMR-XT
        frmMain.cmbType.Items.Insert(43, "RQX-417DMR-XT  UHF Callbox")
        'a44        'RQX-417DMR-HD
        frmMain.cmbType.Items.Insert(44, "RQX-417DMR-HD  UHF Callbox")
        'a45        'RQX-417DMR-XT-CANADA
        frmMain.cmbType.Items.Insert(45, "RQX-417DMR-XT-CANADA   UHF Callbox")
        'a46        'RQX-417DMR-HD-CANADA
        frmMain.cmbType.Items.Insert(46, "RQX-417DMR-HD-CANADA   UHF Callbox")

        ' Entry 1 opens a pattern repeated through the table. It and entry 41 both point at picker
        ' row 1 and share every name, ModelInfo value and feature flag. This record has fwrev
        ' 38.01, RadioType and FamilyType EE_TX_QC1, and ProcType 5. Entry 41 has 54.01, 54 and 6.
        ' Code going from a selected row back to a record therefore has more than one candidate
        ' per row and must compare those fields to pick one.
        RadioList(1).DefNamePref = "RQX-111M".ToCharArray()
        ' Name gets the same literal as DefNamePref in every record written here. ToCharArray
        ' returns a new array on each call, so each field owns its own characters, and editing one
        ' in place changes no other field or record. The arrays are exactly as long as the
        ' literal, with no padding or terminator added.
        RadioList(1).Name = "RQX-111M".ToCharArray()
        ' Across the table, the whole-number part of fwrev matches RadioType wherever RadioType is
        ' a literal: 41.01 with 41, 43 and 43.5 with 43, 54.01 and 54.02 with 54. The value 38.01
        ' appears on exactly the records whose RadioType is EE_TX_QC1.
        RadioList(1).fwrev = 38.01
        ' DropDownPos is the zero-based row of frmMain.cmbType that this record belongs to. It is
        ' set by hand, not derived from the array index. Entry 14, for example, points at row 15.
        ' Any change to the picker's row order must be mirrored here.
        RadioList(1).DropDownPos = 1
        ' ID_Num repeats the record's own array index in every block of this routine, whether that
        ' index is a literal or a named constant. A record copied out of RadioList therefore still
        ' carries its slot number.
        RadioList(1).ID_Num = 1
        RadioList(1).RadioType = EE_TX_QC1
        ' ModelInfo values in this table fall into families linked by fixed steps. This 16 is
        ' entry 0's 0 plus 16. Entry 4's 26 is entry 3's 10 plus 16. Each Canada-named record is
        ' its counterpart plus 64; for example, entry 2 has 64 against entry 0's 0. Only the
        ' arithmetic between the listed values is shown here, so new models should copy an
        ' existing family rather than assume a rule.
        RadioList(1).ModelInfo = 16
        ' Band is 1 on every record whose name also labels a VHF row of the picker, and 0 on those
        ' whose name labels a UHF row. No record in this routine uses any other value.
        RadioList(1).Band = 1
        ' MaxChan, PWR_adj, EepromBytes and Base are 1, 0, 1024 and False in every record of this
        ' routine. None of them separates one model from another here.
        RadioList(1).MaxChan = 1
        ' ProcType is 6 on every record whose RadioType is 54, and 5 on every record whose
        ' RadioType is EE_TX_QC1, 41 or 43. It therefore moves in step with the firmware
        ' generation, not with the model name.
        RadioList(1).ProcType = 5 '1,2,3,4,5,6
        ' Compand is an integer flag, unlike the Boolean fields below it. It is 1 on every record
        ' that is not DMR and 0 on every record with DMR set to True.
        RadioList(1).Compand = 1  '0 = No, 1 = Yes 
        ' MemMapId splits the table into three groups: 45 on the analog records, 46 on each record
        ' with NXDN True, and 47 on each record with DMR True.
        RadioList(1).MemMapId = 45
        ' FamilyType usually repeats RadioType. The DMR records with fwrev 43.5 are the visible
        ' departure: they all use 12, while their fwrev-43 siblings use 43.
        RadioList(1).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(1).PWR_adj = 0
        ' NFreqTable is 7 on entries 1, 4, 11 and 14, their 54.xx partners, and entry 62. It is 27
        ' on the other VHF records not named for Canada, 114 on the UHF records not named for
        ' Canada, and 2 on most Canada-named records.
        RadioList(1).NFreqTable = 7
        RadioList(1).EepromBytes = 1024
        RadioList(1).Base = False
        ' DTMF_Enc, TwoTone_Enc, CallBox, ScanChan and Zfixed also hold a single value across the
        ' whole table: True, False, True, False and False.
        RadioList(1).DTMF_Enc = True
        ' SelCall_Enc, ListenInEnab, Messages and SevenSerEn move together. They are False on
        ' entries 0 to 9 and on those entries' partners, 41 to 49 and the slot named NTABS3. They
        ' are True on every other record.
        RadioList(1).SelCall_Enc = False
        RadioList(1).TwoTone_Enc = False  '0=No 1=Yes
        ' TwoTone_Dec follows the same split as SelCall_Enc, with one difference: every DMR record
        ' sets it False even though its SelCall_Enc is True.
        RadioList(1).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(1).CallBox = True
        RadioList(1).ScanChan = False
        RadioList(1).Zfixed = False
        RadioList(1).ListenInEnab = False
        RadioList(1).Messages = False
        ' NXDN and DMR are never both True on one record. The NXDN records point at picker rows
        ' after the NXDN banner at row 25, and the DMR records at rows after the DMR banner at row
        ' 36.
        RadioList(1).NXDN = False
        RadioList(1).DMR = False
        RadioList(1).SevenSerEn = False
        ' WidebandEn is True on every Canada-named record in this routine and False on every other
        ' one. Along with NFreqTable, it is the setting that separates a Canada record from its
        ' counterpart.
        RadioList(1).WidebandEn = False

        ' Entry 41 is the firmware-54 partner of entry 1. It has the same names, picker row 1,
        ' ModelInfo 16 and flags, but fwrev 54.01, ProcType 6 and RadioType and FamilyType 54.
        ' Those two fields are literals here, while entry 1 uses EE_TX_QC1, so changing that
        ' constant alters entry 1 but not this record.
        RadioList(41).DefNamePref = "RQX-111M".ToCharArray()
        RadioList(41).Name = "RQX-111M".ToCharArray()
        RadioList(41).fwrev = 54.01
        RadioList(41).DropDownPos = 1
        ' ID_Num 41 is 40 above entry 1. The same 40-slot gap links entries 2 to 9 with 42 to 49,
        ' and entries 11 to 16, 18 and 19 with 51 to 56, 58 and 59. The partners of entries 0 and
        ' 10 sit at the slots named NTABS3 and NTABS4 instead.
        RadioList(41).ID_Num = 41
        RadioList(41).RadioType = 54
        RadioList(41).ModelInfo = 16
        RadioList(41).Band = 1
        RadioList(41).MaxChan = 1
        RadioList(41).ProcType = 6 '1,2,3,4,5,6
        RadioList(41).Compand = 1  '0 = No, 1 = Yes 
        RadioList(41).MemMapId = 45
        RadioList(41).FamilyType = 54 '5    '1,2,4,5
        RadioList(41).PWR_adj = 0
        RadioList(41).NFreqTable = 7
        RadioList(41).EepromBytes = 1024
        RadioList(41).Base = False
        RadioList(41).DTMF_Enc = True
        RadioList(41).SelCall_Enc = False
        RadioList(41).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(41).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(41).CallBox = True
        RadioList(41).ScanChan = False
        RadioList(41).Zfixed = False
        RadioList(41).ListenInEnab = False
        RadioList(41).Messages = False
        RadioList(41).NXDN = False
        RadioList(41).DMR = False
        RadioList(41).SevenSerEn = False
        RadioList(41).WidebandEn = False

        'NON Canada 2.02 offset 121m
        RadioList(4).DefNamePref = "RQX-121M-XT".ToCharArray()
        ' Entry 4 is paired with entry 44 on picker row 4. ModelInfo 26 keeps the plus-16 step
        ' from entry 3's 10. Like entry 1, it uses NFreqTable 7, where its base model uses 27.
        RadioList(4).Name = "RQX-121M-XT".ToCharArray()
        RadioList(4).fwrev = 38.01
        RadioList(4).DropDownPos = 4
        RadioList(4).ID_Num = 4
        ' EE_TX_QC1 serves here as a type code and is also the index of a DMR record further down.
        ' Changing that constant therefore moves that record's slot and alters the RadioType and
        ' FamilyType of every 38.01 record at once.
        RadioList(4).RadioType = EE_TX_QC1
        RadioList(4).ModelInfo = 26
        RadioList(4).Band = 1
        RadioList(4).MaxChan = 1
        RadioList(4).ProcType = 5 '1,2,3,4,5,6
        RadioList(4).Compand = 1  '0 = No, 1 = Yes 
        RadioList(4).MemMapId = 45
        RadioList(4).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(4).PWR_adj = 0
        RadioList(4).NFreqTable = 7
        RadioList(4).EepromBytes = 1024
        RadioList(4).Base = False
        RadioList(4).DTMF_Enc = True
        RadioList(4).SelCall_Enc = False
        RadioList(4).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(4).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(4).CallBox = True
        RadioList(4).ScanChan = False
        RadioList(4).Zfixed = False
        RadioList(4).ListenInEnab = False
        RadioList(4).Messages = False
        RadioList(4).NXDN = False
        RadioList(4).DMR = False
        RadioList(4).SevenSerEn = False
        RadioList(4).WidebandEn = False

        'NON Canada 2.02 offset 121m
        RadioList(44).DefNamePref = "RQX-121M-XT".ToCharArray()
        ' Entry 44 is the firmware-54 partner of entry 4 on the same picker row 4. It has ProcType
        ' 6 and type 54 where entry 4 has 5 and EE_TX_QC1. Every feature flag and ModelInfo 26
        ' match entry 4, so the pair differs only in the version-related fields.
        RadioList(44).Name = "RQX-121M-XT".ToCharArray()
        RadioList(44).fwrev = 54.01
        RadioList(44).DropDownPos = 4
        RadioList(44).ID_Num = 44
        RadioList(44).RadioType = 54
        RadioList(44).ModelInfo = 26
        RadioList(44).Band = 1
        RadioList(44).MaxChan = 1
        RadioList(44).ProcType = 6 '1,2,3,4,5,6
        RadioList(44).Compand = 1  '0 = No, 1 = Yes 
        RadioList(44).MemMapId = 45
        RadioList(44).FamilyType = 54 '5    '1,2,4,5
        RadioList(44).PWR_adj = 0
        RadioList(44).NFreqTable = 7
        RadioList(44).EepromBytes = 1024
        RadioList(44).Base = False
        RadioList(44).DTMF_Enc = True
        RadioList(44).SelCall_Enc = False
        RadioList(44).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(44).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(44).CallBox = True
        RadioList(44).ScanChan = False
        RadioList(44).Zfixed = False
        RadioList(44).ListenInEnab = False
        RadioList(44).Messages = False
        RadioList(44).NXDN = False
        RadioList(44).DMR = False
        RadioList(44).SevenSerEn = False
        RadioList(44).WidebandEn = False

        'NON Canada 2.03 offset 117m
        RadioList(11).DefNamePref = "RQX-117M".ToCharArray()
        ' Entry 11 is the first record with the wider feature set: SelCall_Enc, TwoTone_Dec,
        ' ListenInEnab, Messages and SevenSerEn are all True, where they are False on entries 0 to
        ' 9. ModelInfo 20 is entry 10's 4 plus 16, the same step used by entries 1 and 4.
        RadioList(11).Name = "RQX-117M".ToCharArray()
        RadioList(11).fwrev = 38.01
        RadioList(11).DropDownPos = 11
        RadioList(11).ID_Num = 11
        RadioList(11).RadioType = EE_TX_QC1
        RadioList(11).ModelInfo = 20
        RadioList(11).Band = 1
        RadioList(11).MaxChan = 1
        RadioList(11).ProcType = 5 '1,2,3,4,5,6
        RadioList(11).Compand = 1  '0 = No, 1 = Yes 
        RadioList(11).MemMapId = 45
        RadioList(11).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(11).PWR_adj = 0
        RadioList(11).NFreqTable = 7
        RadioList(11).EepromBytes = 1024
        RadioList(11).Base = False
        RadioList(11).DTMF_Enc = True
        RadioList(11).SelCall_Enc = True
        RadioList(11).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(11).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(11).CallBox = True
        RadioList(11).ScanChan = False
        RadioList(11).Zfixed = False
        RadioList(11).ListenInEnab = True
        RadioList(11).Messages = True
        RadioList(11).NXDN = False
        RadioList(11).DMR = False
        RadioList(11).SevenSerEn = True
        RadioList(11).WidebandEn = False

        'NON Canada 2.03 offset 117m
        RadioList(51).DefNamePref = "RQX-117M".ToCharArray()
        ' Entry 51 is the firmware-54 partner of entry 11, 40 slots above it, on the same picker
        ' row 11. Only fwrev, RadioType, ProcType and FamilyType change between the two.
        RadioList(51).Name = "RQX-117M".ToCharArray()
        RadioList(51).fwrev = 54.01
        RadioList(51).DropDownPos = 11
        RadioList(51).ID_Num = 51
        RadioList(51).RadioType = 54
        RadioList(51).ModelInfo = 20
        RadioList(51).Band = 1
        RadioList(51).MaxChan = 1
        RadioList(51).ProcType = 6 '1,2,3,4,5,6
        RadioList(51).Compand = 1  '0 = No, 1 = Yes 
        RadioList(51).MemMapId = 45
        RadioList(51).FamilyType = 54 '5    '1,2,4,5
        RadioList(51).PWR_adj = 0
        RadioList(51).NFreqTable = 7
        RadioList(51).EepromBytes = 1024
        RadioList(51).Base = False
        RadioList(51).DTMF_Enc = True
        RadioList(51).SelCall_Enc = True
        RadioList(51).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(51).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(51).CallBox = True
        RadioList(51).ScanChan = False
        RadioList(51).Zfixed = False
        RadioList(51).ListenInEnab = True
        RadioList(51).Messages = True
        RadioList(51).NXDN = False
        RadioList(51).DMR = False
        RadioList(51).SevenSerEn = True
        RadioList(51).WidebandEn = False

        'NON Canada 2.04 offset 127m
        RadioList(14).DefNamePref = "RQX-127M-XT".ToCharArray()
        ' Entry 14 points at picker row 15, not row 14. Row 14 holds the HD model that entry 60
        ' points at, so an array index never stands in for a row number in this table. ModelInfo
        ' 30 is entry 13's 14 plus 16.
        RadioList(14).Name = "RQX-127M-XT".ToCharArray()
        RadioList(14).fwrev = 38.01
        RadioList(14).DropDownPos = 15
        RadioList(14).ID_Num = 14
        RadioList(14).RadioType = EE_TX_QC1
        RadioList(14).ModelInfo = 30
        RadioList(14).Band = 1
        RadioList(14).MaxChan = 1
        RadioList(14).ProcType = 5 '1,2,3,4,5,6
        RadioList(14).Compand = 1  '0 = No, 1 = Yes 
        RadioList(14).MemMapId = 45
        RadioList(14).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(14).PWR_adj = 0
        RadioList(14).NFreqTable = 7
        RadioList(14).EepromBytes = 1024
        RadioList(14).Base = False
        RadioList(14).DTMF_Enc = True
        RadioList(14).SelCall_Enc = True
        RadioList(14).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(14).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(14).CallBox = True
        RadioList(14).ScanChan = False
        RadioList(14).Zfixed = False
        RadioList(14).ListenInEnab = True
        RadioList(14).Messages = True
        RadioList(14).NXDN = False
        RadioList(14).DMR = False
        RadioList(14).SevenSerEn = True
        RadioList(14).WidebandEn = False

        'NON Canada 2.04 offset 127m
        RadioList(54).DefNamePref = "RQX-127M-XT".ToCharArray()
        ' Entry 54 is the firmware-54 partner of entry 14 and shares picker row 15 with it. The
        ' 54.02 HD model is kept separately in entry 62 on the next row, 16.
        RadioList(54).Name = "RQX-127M-XT".ToCharArray()
        RadioList(54).fwrev = 54.01
        RadioList(54).DropDownPos = 15
        RadioList(54).ID_Num = 54
        RadioList(54).RadioType = 54
        RadioList(54).ModelInfo = 30
        RadioList(54).Band = 1
        RadioList(54).MaxChan = 1
        RadioList(54).ProcType = 6 '1,2,3,4,5,6
        RadioList(54).Compand = 1  '0 = No, 1 = Yes 
        RadioList(54).MemMapId = 45
        RadioList(54).FamilyType = 54 '5    '1,2,4,5
        RadioList(54).PWR_adj = 0
        RadioList(54).NFreqTable = 7
        RadioList(54).EepromBytes = 1024
        RadioList(54).Base = False
        RadioList(54).DTMF_Enc = True
        RadioList(54).SelCall_Enc = True
        RadioList(54).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(54).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(54).CallBox = True
        RadioList(54).ScanChan = False
        RadioList(54).Zfixed = False
        RadioList(54).ListenInEnab = True
        RadioList(54).Messages = True
        RadioList(54).NXDN = False
        RadioList(54).DMR = False
        RadioList(54).SevenSerEn = True
        RadioList(54).WidebandEn = False

        RadioList(54).DefNamePref = "RQX-127M-XT".ToCharArray()
        RadioList(54).Name = "RQX-127M-XT".ToCharArray()
        RadioList(54).fwrev = 54.01
        RadioList(54).DropDownPos = 15
        RadioList(54).ID_Num = 54
        RadioList(54).RadioType = 54
        RadioList(54).ModelInfo = 30
        RadioList(54).Band = 1
        RadioList(54).MaxChan = 1
        RadioList(54).ProcType = 6 '1,2,3,4,5,6
        RadioList(54).Compand = 1  '0 = No, 1 = Yes 
        RadioList(54).MemMapId = 45
        RadioList(54).FamilyType = 54 '5    '1,2,4,5
        RadioList(54).PWR_adj = 0
        RadioList(54).NFreqTable = 7
        RadioList(54).EepromBytes = 1024
        RadioList(54).Base = False
        RadioList(54).DTMF_Enc = True
        RadioList(54).SelCall_Enc = True
        RadioList(54).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(54).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(54).CallBox = True
        RadioList(54).ScanChan = False
        RadioList(54).Zfixed = False
        RadioList(54).ListenInEnab = True
        RadioList(54).Messages = True
        RadioList(54).NXDN = False
        RadioList(54).DMR = False
        RadioList(54).SevenSerEn = True
        RadioList(54).WidebandEn = False

        'NON Canada 2.04 offset 127m  ***** this can have in channel dtmf
        RadioList(62).DefNamePref = "RQX-127M-HD".ToCharArray()
        ' Entry 62 exists only as a firmware-54 record: fwrev 54.02, RadioType 54, ProcType 6,
        ' with no 38.01 partner. It still has NFreqTable 7 like entries 1, 4, 11 and 14.
        RadioList(62).Name = "RQX-127M-HD".ToCharArray()
        RadioList(62).fwrev = 54.02
        RadioList(62).DropDownPos = 16
        RadioList(62).ID_Num = 62
        RadioList(62).RadioType = 54
        ' RQX127MHD_MODEL supplies ModelInfo here. The same constant is also the index of a UHF
        ' NXDN Canada record below and the DropDownPos of entry 23, so a change to it affects all
        ' three places at once.
        RadioList(62).ModelInfo = RQX127MHD_MODEL
        RadioList(62).Band = 1
        RadioList(62).MaxChan = 1
        RadioList(62).ProcType = 6 '1,2,3,4,5,6
        RadioList(62).Compand = 1  '0 = No, 1 = Yes 
        RadioList(62).MemMapId = 45
        RadioList(62).FamilyType = 54 '5    '1,2,4,5
        RadioList(62).PWR_adj = 0
        RadioList(62).NFreqTable = 7
        RadioList(62).EepromBytes = 1024
        RadioList(62).Base = False
        RadioList(62).DTMF_Enc = True
        RadioList(62).SelCall_Enc = True
        RadioList(62).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(62).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(62).CallBox = True
        RadioList(62).ScanChan = False
        RadioList(62).Zfixed = False
        RadioList(62).ListenInEnab = True
        RadioList(62).Messages = True
        RadioList(62).NXDN = False
        RadioList(62).DMR = False
        RadioList(62).SevenSerEn = True
        RadioList(62).WidebandEn = False

        ' Entry 0 is the base of the numbering: ModelInfo 0, picker row 0 and NFreqTable 27. Other
        ' ModelInfo values are reached from it by the table's steps. For example, entry 1 is 0
        ' plus 16 and the Canada-named entry 2 is 0 plus 64.
        RadioList(0).DefNamePref = "RQX-111".ToCharArray()
        RadioList(0).Name = "RQX-111".ToCharArray()
        RadioList(0).fwrev = 38.01
        RadioList(0).DropDownPos = 0
        RadioList(0).ID_Num = 0
        RadioList(0).RadioType = EE_TX_QC1
        RadioList(0).ModelInfo = 0
        RadioList(0).Band = 1
        RadioList(0).MaxChan = 1
        RadioList(0).ProcType = 5 '1,2,3,4,5,6
        RadioList(0).Compand = 1  '0 = No, 1 = Yes 
        RadioList(0).MemMapId = 45
        RadioList(0).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(0).PWR_adj = 0
        RadioList(0).NFreqTable = 27
        RadioList(0).EepromBytes = 1024
        RadioList(0).Base = False
        RadioList(0).DTMF_Enc = True
        RadioList(0).SelCall_Enc = False
        RadioList(0).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(0).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(0).CallBox = True
        RadioList(0).ScanChan = False
        RadioList(0).Zfixed = False
        RadioList(0).ListenInEnab = False
        RadioList(0).Messages = False
        RadioList(0).NXDN = False
        RadioList(0).DMR = False
        RadioList(0).SevenSerEn = False
        RadioList(0).WidebandEn = False

        ' The firmware-54 partner of entry 0 sits at the slot named NTABS3 rather than at 40, and
        ' its ID_Num is the same constant. NTABS3 is also the DropDownPos of entries 33 and 70, so
        ' changing it moves this slot and those records' picker row together.
        RadioList(NTABS3).DefNamePref = "RQX-111".ToCharArray()
        RadioList(NTABS3).Name = "RQX-111".ToCharArray()
        RadioList(NTABS3).fwrev = 54.01
        RadioList(NTABS3).DropDownPos = 0
        RadioList(NTABS3).ID_Num = NTABS3
        RadioList(NTABS3).RadioType = 54
        RadioList(NTABS3).ModelInfo = 0
        RadioList(NTABS3).Band = 1
        RadioList(NTABS3).MaxChan = 1
        RadioList(NTABS3).ProcType = 6 '1,2,3,4,5,6
        RadioList(NTABS3).Compand = 1  '0 = No, 1 = Yes 
        RadioList(NTABS3).MemMapId = 45
        RadioList(NTABS3).FamilyType = 54 '5    '1,2,4,5
        RadioList(NTABS3).PWR_adj = 0
        RadioList(NTABS3).NFreqTable = 27
        RadioList(NTABS3).EepromBytes = 1024
        RadioList(NTABS3).Base = False
        RadioList(NTABS3).DTMF_Enc = True
        RadioList(NTABS3).SelCall_Enc = False
        RadioList(NTABS3).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(NTABS3).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(NTABS3).CallBox = True
        RadioList(NTABS3).ScanChan = False
        RadioList(NTABS3).Zfixed = False
        RadioList(NTABS3).ListenInEnab = False
        RadioList(NTABS3).Messages = False
        RadioList(NTABS3).NXDN = False
        RadioList(NTABS3).DMR = False
        RadioList(NTABS3).SevenSerEn = False
        RadioList(NTABS3).WidebandEn = False

        ' Entry 2 is the first Canada-named record. ModelInfo 64 is entry 0's 0 plus 64,
        ' NFreqTable drops to 2 and WidebandEn is True. The feature flags stay False, as on entry
        ' 0.
        RadioList(2).DefNamePref = "RQX-111-CANADA".ToCharArray()
        RadioList(2).Name = "RQX-111-CANADA".ToCharArray()
        RadioList(2).fwrev = 38.01
        RadioList(2).DropDownPos = 2
        RadioList(2).ID_Num = 2
        RadioList(2).RadioType = EE_TX_QC1
        RadioList(2).ModelInfo = 64
        RadioList(2).Band = 1
        RadioList(2).MaxChan = 1
        RadioList(2).ProcType = 5 '1,2,3,4,5,6
        RadioList(2).Compand = 1  '0 = No, 1 = Yes
        RadioList(2).MemMapId = 45
        RadioList(2).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(2).PWR_adj = 0
        RadioList(2).NFreqTable = 2
        RadioList(2).EepromBytes = 1024
        RadioList(2).Base = False
        RadioList(2).DTMF_Enc = True
        RadioList(2).SelCall_Enc = False
        RadioList(2).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(2).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(2).CallBox = True
        RadioList(2).ScanChan = False
        RadioList(2).Zfixed = False
        RadioList(2).ListenInEnab = False
        RadioList(2).Messages = False
        RadioList(2).NXDN = False
        RadioList(2).DMR = False
        RadioList(2).SevenSerEn = False
        RadioList(2).WidebandEn = True   'added per rfm 3332

        ' Entry 42 is the firmware-54 partner of entry 2 on picker row 2. It keeps NFreqTable 2
        ' and WidebandEn True, so the Canada settings here do not depend on which firmware
        ' generation is chosen.
        RadioList(42).DefNamePref = "RQX-111-CANADA".ToCharArray()
        RadioList(42).Name = "RQX-111-CANADA".ToCharArray()
        RadioList(42).fwrev = 54.01
        RadioList(42).DropDownPos = 2
        RadioList(42).ID_Num = 42
        RadioList(42).RadioType = 54
        RadioList(42).ModelInfo = 64
        RadioList(42).Band = 1
        RadioList(42).MaxChan = 1
        RadioList(42).ProcType = 6 '1,2,3,4,5,6
        RadioList(42).Compand = 1  '0 = No, 1 = Yes
        RadioList(42).MemMapId = 45
        RadioList(42).FamilyType = 54 '5  '1,2,4,5
        RadioList(42).PWR_adj = 0
        RadioList(42).NFreqTable = 2
        RadioList(42).EepromBytes = 1024
        RadioList(42).Base = False
        RadioList(42).DTMF_Enc = True
        RadioList(42).SelCall_Enc = False
        RadioList(42).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(42).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(42).CallBox = True
        RadioList(42).ScanChan = False
        RadioList(42).Zfixed = False
        RadioList(42).ListenInEnab = False
        RadioList(42).Messages = False
        RadioList(42).NXDN = False
        RadioList(42).DMR = False
        RadioList(42).SevenSerEn = False
        RadioList(42).WidebandEn = True   'added per rfm 3332

        ' Entry 3 matches entry 0 except for its names and ModelInfo 10. The band, frequency table
        ' 27 and every flag are the same, so ModelInfo and the name fields are what tell these two
        ' apart.
        RadioList(3).DefNamePref = "RQX-121-XT".ToCharArray()
        RadioList(3).Name = "RQX-121-XT".ToCharArray()
        RadioList(3).fwrev = 38.01
        RadioList(3).DropDownPos = 3
        RadioList(3).ID_Num = 3
        RadioList(3).RadioType = EE_TX_QC1
        RadioList(3).ModelInfo = 10
        RadioList(3).Band = 1
        RadioList(3).MaxChan = 1
        RadioList(3).ProcType = 5 '1,2,3,4,5,6
        RadioList(3).Compand = 1  '0 = No, 1 = Yes 
        RadioList(3).MemMapId = 45
        RadioList(3).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(3).PWR_adj = 0
        RadioList(3).NFreqTable = 27
        RadioList(3).EepromBytes = 1024
        RadioList(3).Base = False
        RadioList(3).DTMF_Enc = True
        RadioList(3).SelCall_Enc = False
        RadioList(3).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(3).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(3).CallBox = True
        RadioList(3).ScanChan = False
        RadioList(3).Zfixed = False
        RadioList(3).ListenInEnab = False
        RadioList(3).Messages = False
        RadioList(3).NXDN = False
        RadioList(3).DMR = False
        RadioList(3).SevenSerEn = False
        RadioList(3).WidebandEn = False

        ' Entry 43 is the firmware-54 partner of entry 3 on picker row 3. It has fwrev 54.01,
        ' ProcType 6 and RadioType and FamilyType 54, and the same ModelInfo 10 and flags as entry
        ' 3.
        RadioList(43).DefNamePref = "RQX-121-XT".ToCharArray()
        RadioList(43).Name = "RQX-121-XT".ToCharArray()
        RadioList(43).fwrev = 54.01
        RadioList(43).DropDownPos = 3
        RadioList(43).ID_Num = 43
        RadioList(43).RadioType = 54
        RadioList(43).ModelInfo = 10
        RadioList(43).Band = 1
        RadioList(43).MaxChan = 1
        RadioList(43).ProcType = 6 '1,2,3,4,5,6
        RadioList(43).Compand = 1  '0 = No, 1 = Yes 
        RadioList(43).MemMapId = 45
        RadioList(43).FamilyType = 54 '5    '1,2,4,5
        RadioList(43).PWR_adj = 0
        RadioList(43).NFreqTable = 27
        RadioList(43).EepromBytes = 1024
        RadioList(43).Base = False
        RadioList(43).DTMF_Enc = True
        RadioList(43).SelCall_Enc = False
        RadioList(43).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(43).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(43).CallBox = True
        RadioList(43).ScanChan = False
        RadioList(43).Zfixed = False
        RadioList(43).ListenInEnab = False
        RadioList(43).Messages = False
        RadioList(43).NXDN = False
        RadioList(43).DMR = False
        RadioList(43).SevenSerEn = False
        RadioList(43).WidebandEn = False

        ' Entry 5 is the Canada counterpart of entry 3. ModelInfo 74 is 10 plus 64, NFreqTable is
        ' 2 and WidebandEn is True. The other flags stay as on entry 3.
        RadioList(5).DefNamePref = "RQX-121-XT-CANADA".ToCharArray()
        RadioList(5).Name = "RQX-121-XT-CANADA".ToCharArray()
        RadioList(5).fwrev = 38.01
        RadioList(5).DropDownPos = 5
        RadioList(5).ID_Num = 5
        RadioList(5).RadioType = EE_TX_QC1
        RadioList(5).ModelInfo = 74
        RadioList(5).Band = 1
        RadioList(5).MaxChan = 1
        RadioList(5).ProcType = 5 '1,2,3,4,5,6
        RadioList(5).Compand = 1  '0 = No, 1 = Yes
        RadioList(5).MemMapId = 45
        RadioList(5).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(5).PWR_adj = 0
        RadioList(5).NFreqTable = 2
        RadioList(5).EepromBytes = 1024
        RadioList(5).Base = False
        RadioList(5).DTMF_Enc = True
        RadioList(5).SelCall_Enc = False
        RadioList(5).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(5).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(5).CallBox = True
        RadioList(5).ScanChan = False
        RadioList(5).Zfixed = False
        RadioList(5).ListenInEnab = False
        RadioList(5).Messages = False
        RadioList(5).NXDN = False
        RadioList(5).DMR = False
        RadioList(5).SevenSerEn = False
        RadioList(5).WidebandEn = True   'added per rfm 3332

        ' Entry 45 is the firmware-54 partner of entry 5 on picker row 5. It keeps ModelInfo 74
        ' and the Canada frequency table and wideband setting, and changes only the
        ' version-related fields.
        RadioList(45).DefNamePref = "RQX-121-XT-CANADA".ToCharArray()
        RadioList(45).Name = "RQX-121-XT-CANADA".ToCharArray()
        RadioList(45).fwrev = 54.01
        RadioList(45).DropDownPos = 5
        RadioList(45).ID_Num = 45
        RadioList(45).RadioType = 54
        RadioList(45).ModelInfo = 74
        RadioList(45).Band = 1
        RadioList(45).MaxChan = 1
        RadioList(45).ProcType = 6 '1,2,3,4,5,6
        RadioList(45).Compand = 1  '0 = No, 1 = Yes
        RadioList(45).MemMapId = 45
        RadioList(45).FamilyType = 54 '5  '1,2,4,5
        RadioList(45).PWR_adj = 0
        RadioList(45).NFreqTable = 2
        RadioList(45).EepromBytes = 1024
        RadioList(45).Base = False
        RadioList(45).DTMF_Enc = True
        RadioList(45).SelCall_Enc = False
        RadioList(45).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(45).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(45).CallBox = True
        RadioList(45).ScanChan = False
        RadioList(45).Zfixed = False
        RadioList(45).ListenInEnab = False
        RadioList(45).Messages = False
        RadioList(45).NXDN = False
        RadioList(45).DMR = False
        RadioList(45).SevenSerEn = False
        RadioList(45).WidebandEn = True   'added per rfm 3332

        ' Entry 6 starts the UHF records: Band 0 and NFreqTable 114 replace the 1 and 27 used on
        ' the VHF records. ModelInfo 1 is one above entry 0's 0, and the Canada-named entry 7 is 1
        ' plus 64, giving 65.
        RadioList(6).DefNamePref = "RQX-411".ToCharArray()
        RadioList(6).Name = "RQX-411".ToCharArray()
        RadioList(6).fwrev = 38.01
        RadioList(6).DropDownPos = 6
        RadioList(6).ID_Num = 6
        RadioList(6).RadioType = EE_TX_QC1
        RadioList(6).ModelInfo = 1
        RadioList(6).Band = 0
        RadioList(6).MaxChan = 1
        RadioList(6).ProcType = 5 '1,2,3,4,5,6
        RadioList(6).Compand = 1  '0 = No, 1 = Yes 
        RadioList(6).MemMapId = 45
        RadioList(6).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(6).PWR_adj = 0
        RadioList(6).NFreqTable = 114
        RadioList(6).EepromBytes = 1024
        RadioList(6).Base = False
        RadioList(6).DTMF_Enc = True
        RadioList(6).SelCall_Enc = False
        RadioList(6).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(6).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(6).CallBox = True
        RadioList(6).ScanChan = False
        RadioList(6).Zfixed = False
        RadioList(6).ListenInEnab = False
        RadioList(6).Messages = False
        RadioList(6).NXDN = False
        RadioList(6).DMR = False
        RadioList(6).SevenSerEn = False
        RadioList(6).WidebandEn = False

        ' Entry 46 is the firmware-54 partner of entry 6 on picker row 6. It has the same UHF
        ' band, frequency table 114 and ModelInfo 1, with fwrev 54.01, ProcType 6 and type 54.
        RadioList(46).DefNamePref = "RQX-411".ToCharArray()
        RadioList(46).Name = "RQX-411".ToCharArray()
        RadioList(46).fwrev = 54.01
        RadioList(46).DropDownPos = 6
        RadioList(46).ID_Num = 46
        RadioList(46).RadioType = 54
        RadioList(46).ModelInfo = 1
        RadioList(46).Band = 0
        RadioList(46).MaxChan = 1
        RadioList(46).ProcType = 6 '1,2,3,4,5,6
        RadioList(46).Compand = 1  '0 = No, 1 = Yes 
        RadioList(46).MemMapId = 45
        RadioList(46).FamilyType = 54 '5    '1,2,4,5
        RadioList(46).PWR_adj = 0
        RadioList(46).NFreqTable = 114
        RadioList(46).EepromBytes = 1024
        RadioList(46).Base = False
        RadioList(46).DTMF_Enc = True
        RadioList(46).SelCall_Enc = False
        RadioList(46).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(46).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(46).CallBox = True
        RadioList(46).ScanChan = False
        RadioList(46).Zfixed = False
        RadioList(46).ListenInEnab = False
        RadioList(46).Messages = False
        RadioList(46).NXDN = False
        RadioList(46).DMR = False
        RadioList(46).SevenSerEn = False
        RadioList(46).WidebandEn = False

        ' Entry 7 is the Canada counterpart of entry 6. ModelInfo 65 is 1 plus 64, and NFreqTable
        ' 2 replaces the 114 of the other UHF record. Band stays 0.
        RadioList(7).DefNamePref = "RQX-411-CANADA".ToCharArray()
        RadioList(7).Name = "RQX-411-CANADA".ToCharArray()
        RadioList(7).fwrev = 38.01
        RadioList(7).DropDownPos = 7
        RadioList(7).ID_Num = 7
        RadioList(7).RadioType = EE_TX_QC1
        RadioList(7).ModelInfo = 65
        RadioList(7).Band = 0
        RadioList(7).MaxChan = 1
        RadioList(7).ProcType = 5 '1,2,3,4,5,6
        RadioList(7).Compand = 1  '0 = No, 1 = Yes
        RadioList(7).MemMapId = 45
        RadioList(7).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(7).PWR_adj = 0
        RadioList(7).NFreqTable = 2
        RadioList(7).EepromBytes = 1024
        RadioList(7).Base = False
        RadioList(7).DTMF_Enc = True
        RadioList(7).SelCall_Enc = False
        RadioList(7).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(7).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(7).CallBox = True
        RadioList(7).ScanChan = False
        RadioList(7).Zfixed = False
        RadioList(7).ListenInEnab = False
        RadioList(7).Messages = False
        RadioList(7).NXDN = False
        RadioList(7).DMR = False
        RadioList(7).SevenSerEn = False
        RadioList(7).WidebandEn = True

        ' Entry 47 is the firmware-54 partner of entry 7 on picker row 7. It has the same
        ' ModelInfo 65, NFreqTable 2 and WidebandEn True.
        RadioList(47).DefNamePref = "RQX-411-CANADA".ToCharArray()
        RadioList(47).Name = "RQX-411-CANADA".ToCharArray()
        RadioList(47).fwrev = 54.01
        RadioList(47).DropDownPos = 7
        RadioList(47).ID_Num = 47
        RadioList(47).RadioType = 54
        RadioList(47).ModelInfo = 65
        RadioList(47).Band = 0
        RadioList(47).MaxChan = 1
        RadioList(47).ProcType = 6 '1,2,3,4,5,6
        RadioList(47).Compand = 1  '0 = No, 1 = Yes
        RadioList(47).MemMapId = 45
        RadioList(47).FamilyType = 54 '5  '1,2,4,5
        RadioList(47).PWR_adj = 0
        RadioList(47).NFreqTable = 2
        RadioList(47).EepromBytes = 1024
        RadioList(47).Base = False
        RadioList(47).DTMF_Enc = True
        RadioList(47).SelCall_Enc = False
        RadioList(47).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(47).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(47).CallBox = True
        RadioList(47).ScanChan = False
        RadioList(47).Zfixed = False
        RadioList(47).ListenInEnab = False
        RadioList(47).Messages = False
        RadioList(47).NXDN = False
        RadioList(47).DMR = False
        RadioList(47).SevenSerEn = False
        RadioList(47).WidebandEn = True

        ' Entry 8 is the UHF counterpart of entry 3. ModelInfo 11 is entry 3's 10 plus 1, the same
        ' VHF-to-UHF step seen between entries 0 and 6.
        RadioList(8).DefNamePref = "RQX-421-XT".ToCharArray()
        RadioList(8).Name = "RQX-421-XT".ToCharArray()
        RadioList(8).fwrev = 38.01
        RadioList(8).DropDownPos = 8
        RadioList(8).ID_Num = 8
        RadioList(8).RadioType = EE_TX_QC1
        RadioList(8).ModelInfo = 11
        RadioList(8).Band = 0
        RadioList(8).MaxChan = 1
        RadioList(8).ProcType = 5 '1,2,3,4,5,6
        RadioList(8).Compand = 1  '0 = No, 1 = Yes
        RadioList(8).MemMapId = 45
        RadioList(8).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(8).PWR_adj = 0
        RadioList(8).NFreqTable = 114
        RadioList(8).EepromBytes = 1024
        RadioList(8).Base = False
        RadioList(8).DTMF_Enc = True
        RadioList(8).SelCall_Enc = False
        RadioList(8).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(8).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(8).CallBox = True
        RadioList(8).ScanChan = False
        RadioList(8).Zfixed = False
        RadioList(8).ListenInEnab = False
        RadioList(8).Messages = False
        RadioList(8).NXDN = False
        RadioList(8).DMR = False
        RadioList(8).SevenSerEn = False
        RadioList(8).WidebandEn = False

        ' Entry 48 is the firmware-54 partner of entry 8 on picker row 8. It keeps ModelInfo 11,
        ' Band 0 and NFreqTable 114.
        RadioList(48).DefNamePref = "RQX-421-XT".ToCharArray()
        RadioList(48).Name = "RQX-421-XT".ToCharArray()
        RadioList(48).fwrev = 54.01
        RadioList(48).DropDownPos = 8
        RadioList(48).ID_Num = 48
        RadioList(48).RadioType = 54
        RadioList(48).ModelInfo = 11
        RadioList(48).Band = 0
        RadioList(48).MaxChan = 1
        RadioList(48).ProcType = 6 '1,2,3,4,5,6
        RadioList(48).Compand = 1  '0 = No, 1 = Yes
        RadioList(48).MemMapId = 45
        RadioList(48).FamilyType = 54 '5  '1,2,4,5
        RadioList(48).PWR_adj = 0
        RadioList(48).NFreqTable = 114
        RadioList(48).EepromBytes = 1024
        RadioList(48).Base = False
        RadioList(48).DTMF_Enc = True
        RadioList(48).SelCall_Enc = False
        RadioList(48).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(48).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(48).CallBox = True
        RadioList(48).ScanChan = False
        RadioList(48).Zfixed = False
        RadioList(48).ListenInEnab = False
        RadioList(48).Messages = False
        RadioList(48).NXDN = False
        RadioList(48).DMR = False
        RadioList(48).SevenSerEn = False
        RadioList(48).WidebandEn = False

        ' Entry 9 is the Canada counterpart of entry 8. ModelInfo 75 is 11 plus 64, with
        ' NFreqTable 2 and WidebandEn True. It is the last of the records that keep the feature
        ' flags False.
        RadioList(9).DefNamePref = "RQX-421-XT-CANADA".ToCharArray()
        RadioList(9).Name = "RQX-421-XT-CANADA".ToCharArray()
        RadioList(9).fwrev = 38.01
        RadioList(9).DropDownPos = 9
        RadioList(9).ID_Num = 9
        RadioList(9).RadioType = EE_TX_QC1
        RadioList(9).ModelInfo = 75
        RadioList(9).Band = 0
        RadioList(9).MaxChan = 1
        RadioList(9).ProcType = 5 '1,2,3,4,5,6
        RadioList(9).Compand = 1  '0 = No, 1 = Yes
        RadioList(9).MemMapId = 45
        RadioList(9).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(9).PWR_adj = 0
        RadioList(9).NFreqTable = 2
        RadioList(9).EepromBytes = 1024
        RadioList(9).Base = False
        RadioList(9).DTMF_Enc = True
        RadioList(9).SelCall_Enc = False
        RadioList(9).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(9).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(9).CallBox = True
        RadioList(9).ScanChan = False
        RadioList(9).Zfixed = False
        RadioList(9).ListenInEnab = False
        RadioList(9).Messages = False
        RadioList(9).NXDN = False
        RadioList(9).DMR = False
        RadioList(9).SevenSerEn = False
        RadioList(9).WidebandEn = True   'added per rfm 3332

        ' Entry 49 is the firmware-54 partner of entry 9 on picker row 9. It is the last slot in
        ' the run 41 to 49 that mirrors entries 1 to 9.
        RadioList(49).DefNamePref = "RQX-421-XT-CANADA".ToCharArray()
        RadioList(49).Name = "RQX-421-XT-CANADA".ToCharArray()
        RadioList(49).fwrev = 54.01
        RadioList(49).DropDownPos = 9
        RadioList(49).ID_Num = 49
        RadioList(49).RadioType = 54
        RadioList(49).ModelInfo = 75
        RadioList(49).Band = 0
        RadioList(49).MaxChan = 1
        RadioList(49).ProcType = 6 '1,2,3,4,5,6
        RadioList(49).Compand = 1  '0 = No, 1 = Yes
        RadioList(49).MemMapId = 45
        RadioList(49).FamilyType = 54 '5  '1,2,4,5
        RadioList(49).PWR_adj = 0
        RadioList(49).NFreqTable = 2
        RadioList(49).EepromBytes = 1024
        RadioList(49).Base = False
        RadioList(49).DTMF_Enc = True
        RadioList(49).SelCall_Enc = False
        RadioList(49).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(49).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(49).CallBox = True
        RadioList(49).ScanChan = False
        RadioList(49).Zfixed = False
        RadioList(49).ListenInEnab = False
        RadioList(49).Messages = False
        RadioList(49).NXDN = False
        RadioList(49).DMR = False
        RadioList(49).SevenSerEn = False
        RadioList(49).WidebandEn = True   'added per rfm 3332

        ' Entry 10 carries ModelInfo 4 and the wider feature set. It is the base for entry 11 at
        ' 20 (4 plus 16), entry 12 at 68 (4 plus 64) and the NXDN entry 21 at 132 (4 plus 128).
        RadioList(10).DefNamePref = "RQX-117".ToCharArray()
        RadioList(10).Name = "RQX-117".ToCharArray()
        RadioList(10).fwrev = 38.01
        RadioList(10).DropDownPos = 10
        RadioList(10).ID_Num = 10
        RadioList(10).RadioType = EE_TX_QC1
        RadioList(10).ModelInfo = 4
        RadioList(10).Band = 1
        RadioList(10).MaxChan = 1
        RadioList(10).ProcType = 5 '1,2,3,4,5,6
        RadioList(10).Compand = 1  '0 = No, 1 = Yes 
        RadioList(10).MemMapId = 45
        RadioList(10).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(10).PWR_adj = 0
        RadioList(10).NFreqTable = 27
        RadioList(10).EepromBytes = 1024
        RadioList(10).Base = False
        RadioList(10).DTMF_Enc = True
        RadioList(10).SelCall_Enc = True
        RadioList(10).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(10).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(10).CallBox = True
        RadioList(10).ScanChan = False
        RadioList(10).Zfixed = False
        RadioList(10).ListenInEnab = True
        RadioList(10).Messages = True
        RadioList(10).NXDN = False
        RadioList(10).DMR = False
        RadioList(10).SevenSerEn = True
        RadioList(10).WidebandEn = False

        ' The firmware-54 partner of entry 10 is stored at the slot named NTABS4 rather than at
        ' 50. No other record in this routine uses that constant, so changing it moves only this
        ' slot.
        RadioList(NTABS4).DefNamePref = "RQX-117".ToCharArray()
        RadioList(NTABS4).Name = "RQX-117".ToCharArray()
        RadioList(NTABS4).fwrev = 54.01
        RadioList(NTABS4).DropDownPos = 10
        RadioList(NTABS4).ID_Num = NTABS4
        RadioList(NTABS4).RadioType = 54
        RadioList(NTABS4).ModelInfo = 4
        RadioList(NTABS4).Band = 1
        RadioList(NTABS4).MaxChan = 1
        RadioList(NTABS4).ProcType = 6 '1,2,3,4,5,6
        RadioList(NTABS4).Compand = 1  '0 = No, 1 = Yes 
        RadioList(NTABS4).MemMapId = 45
        RadioList(NTABS4).FamilyType = 54 '5    '1,2,4,5
        RadioList(NTABS4).PWR_adj = 0
        RadioList(NTABS4).NFreqTable = 27
        RadioList(NTABS4).EepromBytes = 1024
        RadioList(NTABS4).Base = False
        RadioList(NTABS4).DTMF_Enc = True
        RadioList(NTABS4).SelCall_Enc = True
        RadioList(NTABS4).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(NTABS4).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(NTABS4).CallBox = True
        RadioList(NTABS4).ScanChan = False
        RadioList(NTABS4).Zfixed = False
        RadioList(NTABS4).ListenInEnab = True
        RadioList(NTABS4).Messages = True
        RadioList(NTABS4).NXDN = False
        RadioList(NTABS4).DMR = False
        RadioList(NTABS4).SevenSerEn = True
        RadioList(NTABS4).WidebandEn = False

        ' Entry 21 is the first NXDN record: fwrev 41.01, RadioType and FamilyType 41, MemMapId 46
        ' and NXDN True. It points at picker row 26, the first row after the NXDN banner, and has
        ' no firmware-54 partner.
        RadioList(21).DefNamePref = "RQX-117NX".ToCharArray()
        RadioList(21).Name = "RQX-117NX".ToCharArray()
        RadioList(21).fwrev = 41.01
        RadioList(21).DropDownPos = 26
        RadioList(21).ID_Num = 21
        RadioList(21).RadioType = 41
        RadioList(21).ModelInfo = 132
        RadioList(21).Band = 1
        RadioList(21).MaxChan = 1
        RadioList(21).ProcType = 5 '1,2,3,4,5,6
        RadioList(21).Compand = 1  '0 = No, 1 = Yes 
        RadioList(21).MemMapId = 46
        RadioList(21).FamilyType = 41 '5    '1,2,4,5
        RadioList(21).PWR_adj = 0
        RadioList(21).NFreqTable = 27
        RadioList(21).EepromBytes = 1024
        RadioList(21).Base = False
        RadioList(21).DTMF_Enc = True
        RadioList(21).SelCall_Enc = True
        RadioList(21).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(21).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(21).CallBox = True
        RadioList(21).ScanChan = False
        RadioList(21).Zfixed = False
        RadioList(21).ListenInEnab = True
        RadioList(21).Messages = True
        RadioList(21).NXDN = True
        RadioList(21).DMR = False
        RadioList(21).SevenSerEn = True
        RadioList(21).WidebandEn = False

        ' Entry 30 is the first DMR record, on picker row 37 just after the DMR banner. It shares
        ' ModelInfo 132 with entry 21 but sets Compand 0, MemMapId 47, TwoTone_Dec False and DMR
        ' True. ModelInfo alone therefore cannot tell an NXDN record from a DMR one; RadioType,
        ' MemMapId or the two flags must be used.
        RadioList(30).DefNamePref = "RQX-117DMR".ToCharArray()
        RadioList(30).Name = "RQX-117DMR".ToCharArray()
        ' fwrev here is the whole number 43. The second DMR record on the same row, at the slot
        ' named EE_TX_QC1, uses 43.5.
        RadioList(30).fwrev = 43
        RadioList(30).DropDownPos = 37
        RadioList(30).ID_Num = 30
        RadioList(30).RadioType = 43
        RadioList(30).ModelInfo = 132
        RadioList(30).Band = 1
        RadioList(30).MaxChan = 1
        RadioList(30).ProcType = 5 '1,2,3,4,5,6
        RadioList(30).Compand = 0  '0 = No, 1 = Yes 
        RadioList(30).MemMapId = 47
        RadioList(30).FamilyType = 43 '5    '1,2,4,5
        RadioList(30).PWR_adj = 0
        RadioList(30).NFreqTable = 27
        RadioList(30).EepromBytes = 1024
        RadioList(30).Base = False
        RadioList(30).DTMF_Enc = True
        RadioList(30).SelCall_Enc = True
        RadioList(30).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(30).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(30).CallBox = True
        RadioList(30).ScanChan = False
        RadioList(30).Zfixed = False
        RadioList(30).ListenInEnab = True
        RadioList(30).Messages = True
        RadioList(30).NXDN = False
        RadioList(30).DMR = True
        RadioList(30).SevenSerEn = True
        RadioList(30).WidebandEn = False

        ' This is the second DMR record for picker row 37, at the slot named EE_TX_QC1, the
        ' constant that the 38.01 records use as RadioType and FamilyType. It differs from entry
        ' 30 only in fwrev 43.5 and FamilyType 12, so a lookup by row must compare one of those to
        ' choose between the two.
        RadioList(EE_TX_QC1).DefNamePref = "RQX-117DMR".ToCharArray()
        RadioList(EE_TX_QC1).Name = "RQX-117DMR".ToCharArray()
        RadioList(EE_TX_QC1).fwrev = 43.5
        RadioList(EE_TX_QC1).DropDownPos = 37
        RadioList(EE_TX_QC1).ID_Num = EE_TX_QC1
        RadioList(EE_TX_QC1).RadioType = 43
        RadioList(EE_TX_QC1).ModelInfo = 132
        RadioList(EE_TX_QC1).Band = 1
        RadioList(EE_TX_QC1).MaxChan = 1
        RadioList(EE_TX_QC1).ProcType = 5 '1,2,3,4,5,6
        RadioList(EE_TX_QC1).Compand = 0  '0 = No, 1 = Yes 
        RadioList(EE_TX_QC1).MemMapId = 47
        ' FamilyType 12 with RadioType 43 is the pattern of every fwrev-43.5 record in this table.
        ' The fwrev-43 records keep FamilyType 43.
        RadioList(EE_TX_QC1).FamilyType = 12 '5    '1,2,4,5
        RadioList(EE_TX_QC1).PWR_adj = 0
        RadioList(EE_TX_QC1).NFreqTable = 27
        RadioList(EE_TX_QC1).EepromBytes = 1024
        RadioList(EE_TX_QC1).Base = False
        RadioList(EE_TX_QC1).DTMF_Enc = True
        RadioList(EE_TX_QC1).SelCall_Enc = True
        RadioList(EE_TX_QC1).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(EE_TX_QC1).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(EE_TX_QC1).CallBox = True
        RadioList(EE_TX_QC1).ScanChan = False
        RadioList(EE_TX_QC1).Zfixed = False
        RadioList(EE_TX_QC1).ListenInEnab = True
        RadioList(EE_TX_QC1).Messages = True
        RadioList(EE_TX_QC1).NXDN = False
        RadioList(EE_TX_QC1).DMR = True
        RadioList(EE_TX_QC1).SevenSerEn = True
        RadioList(EE_TX_QC1).WidebandEn = False

        ' Entry 12 is the Canada counterpart of entry 10. ModelInfo 68 is 4 plus 64, NFreqTable is
        ' 2 and WidebandEn is True, and the wider feature set is kept.
        RadioList(12).DefNamePref = "RQX-117-CANADA".ToCharArray()
        RadioList(12).Name = "RQX-117-CANADA".ToCharArray()
        RadioList(12).fwrev = 38.01
        RadioList(12).DropDownPos = 12
        RadioList(12).ID_Num = 12
        RadioList(12).RadioType = EE_TX_QC1
        RadioList(12).ModelInfo = 68
        RadioList(12).Band = 1
        RadioList(12).MaxChan = 1
        RadioList(12).ProcType = 5 '1,2,3,4,5,6
        RadioList(12).Compand = 1  '0 = No, 1 = Yes
        RadioList(12).MemMapId = 45
        RadioList(12).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(12).PWR_adj = 0
        RadioList(12).NFreqTable = 2
        RadioList(12).EepromBytes = 1024
        RadioList(12).Base = False
        RadioList(12).DTMF_Enc = True
        RadioList(12).SelCall_Enc = True
        RadioList(12).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(12).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(12).CallBox = True
        RadioList(12).ScanChan = False
        RadioList(12).Zfixed = False
        RadioList(12).ListenInEnab = True
        RadioList(12).Messages = True
        RadioList(12).NXDN = False
        RadioList(12).DMR = False
        RadioList(12).SevenSerEn = True
        RadioList(12).WidebandEn = True   'added per rfm 3332

        ' Entry 52 is the firmware-54 partner of entry 12 on picker row 12. It keeps ModelInfo 68
        ' and every feature and Canada flag, and changes fwrev, RadioType, ProcType and
        ' FamilyType.
        RadioList(52).DefNamePref = "RQX-117-CANADA".ToCharArray()
        RadioList(52).Name = "RQX-117-CANADA".ToCharArray()
        RadioList(52).fwrev = 54.01
        RadioList(52).DropDownPos = 12
        RadioList(52).ID_Num = 52
        RadioList(52).RadioType = 54
        RadioList(52).ModelInfo = 68
        RadioList(52).Band = 1
        RadioList(52).MaxChan = 1
        RadioList(52).ProcType = 6 '1,2,3,4,5,6
        RadioList(52).Compand = 1  '0 = No, 1 = Yes
        RadioList(52).MemMapId = 45
        RadioList(52).FamilyType = 54 '5  '1,2,4,5
        RadioList(52).PWR_adj = 0
        RadioList(52).NFreqTable = 2
        RadioList(52).EepromBytes = 1024
        RadioList(52).Base = False
        RadioList(52).DTMF_Enc = True
        RadioList(52).SelCall_Enc = True
        RadioList(52).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(52).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(52).CallBox = True
        RadioList(52).ScanChan = False
        RadioList(52).Zfixed = False
        RadioList(52).ListenInEnab = True
        RadioList(52).Messages = True
        RadioList(52).NXDN = False
        RadioList(52).DMR = False
        RadioList(52).SevenSerEn = True
        RadioList(52).WidebandEn = True   'added per rfm 3332

        ' Entry 22 is the NXDN Canada record. ModelInfo 196 is entry 21's 132 plus 64, and it is
        ' the only record here that points at picker row 27. NXDN records have no firmware-54
        ' partner, so there is one candidate for this row.
        RadioList(22).DefNamePref = "RQX-117NX-CANADA".ToCharArray()
        RadioList(22).Name = "RQX-117NX-CANADA".ToCharArray()
        RadioList(22).fwrev = 41.01
        RadioList(22).DropDownPos = 27
        RadioList(22).ID_Num = 22
        RadioList(22).RadioType = 41
        RadioList(22).ModelInfo = 196
        RadioList(22).Band = 1
        RadioList(22).MaxChan = 1
        RadioList(22).ProcType = 5 '1,2,3,4,5,6
        RadioList(22).Compand = 1  '0 = No, 1 = Yes
        RadioList(22).MemMapId = 46
        RadioList(22).FamilyType = 41 '5  '1,2,4,5
        RadioList(22).PWR_adj = 0
        RadioList(22).NFreqTable = 2
        RadioList(22).EepromBytes = 1024
        RadioList(22).Base = False
        RadioList(22).DTMF_Enc = True
        RadioList(22).SelCall_Enc = True
        RadioList(22).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(22).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(22).CallBox = True
        RadioList(22).ScanChan = False
        RadioList(22).Zfixed = False
        RadioList(22).ListenInEnab = True
        RadioList(22).Messages = True
        RadioList(22).NXDN = True
        RadioList(22).DMR = False
        RadioList(22).SevenSerEn = True
        RadioList(22).WidebandEn = True

        ' This fwrev-43 DMR Canada record sits at the slot named EE_EFlag4. Its picker row is the
        ' constant EE_TX_QC1, shared with entry 39. EE_EFlag4 is also the picker row of entry 26,
        ' so renumbering either constant shifts more than one record.
        RadioList(EE_EFlag4).DefNamePref = "RQX-117DMR-CANADA".ToCharArray()
        RadioList(EE_EFlag4).Name = "RQX-117DMR-CANADA".ToCharArray()
        RadioList(EE_EFlag4).fwrev = 43
        RadioList(EE_EFlag4).DropDownPos = EE_TX_QC1
        RadioList(EE_EFlag4).ID_Num = EE_EFlag4
        RadioList(EE_EFlag4).RadioType = 43
        RadioList(EE_EFlag4).ModelInfo = 196
        RadioList(EE_EFlag4).Band = 1
        RadioList(EE_EFlag4).MaxChan = 1
        RadioList(EE_EFlag4).ProcType = 5 '1,2,3,4,5,6
        RadioList(EE_EFlag4).Compand = 0  '0 = No, 1 = Yes
        RadioList(EE_EFlag4).MemMapId = 47
        RadioList(EE_EFlag4).FamilyType = 43 '5  '1,2,4,5
        RadioList(EE_EFlag4).PWR_adj = 0
        RadioList(EE_EFlag4).NFreqTable = 2
        RadioList(EE_EFlag4).EepromBytes = 1024
        RadioList(EE_EFlag4).Base = False
        RadioList(EE_EFlag4).DTMF_Enc = True
        RadioList(EE_EFlag4).SelCall_Enc = True
        RadioList(EE_EFlag4).TwoTone_Enc = False '0=No 1=Yes
        RadioList(EE_EFlag4).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(EE_EFlag4).CallBox = True
        RadioList(EE_EFlag4).ScanChan = False
        RadioList(EE_EFlag4).Zfixed = False
        RadioList(EE_EFlag4).ListenInEnab = True
        RadioList(EE_EFlag4).Messages = True
        RadioList(EE_EFlag4).NXDN = False
        RadioList(EE_EFlag4).DMR = True
        RadioList(EE_EFlag4).SevenSerEn = True
        RadioList(EE_EFlag4).WidebandEn = True

        ' Entry 39 is the fwrev-43.5 sibling of the record above. It shares ModelInfo 196 and the
        ' picker row given by EE_TX_QC1, and differs only in fwrev and FamilyType 12.
        RadioList(39).DefNamePref = "RQX-117DMR-CANADA".ToCharArray()
        RadioList(39).Name = "RQX-117DMR-CANADA".ToCharArray()
        RadioList(39).fwrev = 43.5
        RadioList(39).DropDownPos = EE_TX_QC1
        RadioList(39).ID_Num = 39
        RadioList(39).RadioType = 43
        RadioList(39).ModelInfo = 196
        RadioList(39).Band = 1
        RadioList(39).MaxChan = 1
        RadioList(39).ProcType = 5 '1,2,3,4,5,6
        RadioList(39).Compand = 0  '0 = No, 1 = Yes
        RadioList(39).MemMapId = 47
        RadioList(39).FamilyType = 12 '5  '1,2,4,5
        RadioList(39).PWR_adj = 0
        RadioList(39).NFreqTable = 2
        RadioList(39).EepromBytes = 1024
        RadioList(39).Base = False
        RadioList(39).DTMF_Enc = True
        RadioList(39).SelCall_Enc = True
        RadioList(39).TwoTone_Enc = False '0=No 1=Yes
        RadioList(39).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(39).CallBox = True
        RadioList(39).ScanChan = False
        RadioList(39).Zfixed = False
        RadioList(39).ListenInEnab = True
        RadioList(39).Messages = True
        RadioList(39).NXDN = False
        RadioList(39).DMR = True
        RadioList(39).SevenSerEn = True
        RadioList(39).WidebandEn = True

        ' Entry 13 is on picker row 13 with ModelInfo 14. It is the base for entry 14 at 30 (14
        ' plus 16) and for the Canada-named entry 15 at 78 (14 plus 64).
        RadioList(13).DefNamePref = "RQX-127-XT".ToCharArray()
        RadioList(13).Name = "RQX-127-XT".ToCharArray()
        RadioList(13).fwrev = 38.01
        RadioList(13).DropDownPos = 13
        RadioList(13).ID_Num = 13
        RadioList(13).RadioType = EE_TX_QC1
        RadioList(13).ModelInfo = 14
        RadioList(13).Band = 1
        RadioList(13).MaxChan = 1
        RadioList(13).ProcType = 5 '1,2,3,4,5,6
        RadioList(13).Compand = 1  '0 = No, 1 = Yes 
        RadioList(13).MemMapId = 45
        RadioList(13).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(13).PWR_adj = 0
        RadioList(13).NFreqTable = 27
        RadioList(13).EepromBytes = 1024
        RadioList(13).Base = False
        RadioList(13).DTMF_Enc = True
        RadioList(13).SelCall_Enc = True
        RadioList(13).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(13).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(13).CallBox = True
        RadioList(13).ScanChan = False
        RadioList(13).Zfixed = False
        RadioList(13).ListenInEnab = True
        RadioList(13).Messages = True
        RadioList(13).NXDN = False
        RadioList(13).DMR = False
        RadioList(13).SevenSerEn = True
        RadioList(13).WidebandEn = False

        ' Entry 53 is the firmware-54 partner of entry 13 on picker row 13. It keeps ModelInfo 14
        ' and NFreqTable 27.
        RadioList(53).DefNamePref = "RQX-127-XT".ToCharArray()
        RadioList(53).Name = "RQX-127-XT".ToCharArray()
        RadioList(53).fwrev = 54.01
        RadioList(53).DropDownPos = 13
        RadioList(53).ID_Num = 53
        RadioList(53).RadioType = 54
        RadioList(53).ModelInfo = 14
        RadioList(53).Band = 1
        RadioList(53).MaxChan = 1
        RadioList(53).ProcType = 6 '1,2,3,4,5,6
        RadioList(53).Compand = 1  '0 = No, 1 = Yes 
        RadioList(53).MemMapId = 45
        RadioList(53).FamilyType = 54 '5    '1,2,4,5
        RadioList(53).PWR_adj = 0
        RadioList(53).NFreqTable = 27
        RadioList(53).EepromBytes = 1024
        RadioList(53).Base = False
        RadioList(53).DTMF_Enc = True
        RadioList(53).SelCall_Enc = True
        RadioList(53).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(53).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(53).CallBox = True
        RadioList(53).ScanChan = False
        RadioList(53).Zfixed = False
        RadioList(53).ListenInEnab = True
        RadioList(53).Messages = True
        RadioList(53).NXDN = False
        RadioList(53).DMR = False
        RadioList(53).SevenSerEn = True
        RadioList(53).WidebandEn = False

        ' Entry 60 exists only with fwrev 54.02 and points at picker row 14. Its ModelInfo 12 is a
        ' value of its own, not reached from entry 13's 14 by the steps used elsewhere, so it must
        ' be matched exactly as written.
        RadioList(60).DefNamePref = "RQX-127-HD".ToCharArray()
        RadioList(60).Name = "RQX-127-HD".ToCharArray()
        RadioList(60).fwrev = 54.02
        RadioList(60).DropDownPos = 14
        RadioList(60).ID_Num = 60
        RadioList(60).RadioType = 54
        RadioList(60).ModelInfo = 12
        RadioList(60).Band = 1
        RadioList(60).MaxChan = 1
        RadioList(60).ProcType = 6 '1,2,3,4,5,6
        RadioList(60).Compand = 1  '0 = No, 1 = Yes 
        RadioList(60).MemMapId = 45
        RadioList(60).FamilyType = 54 '5    '1,2,4,5
        RadioList(60).PWR_adj = 0
        RadioList(60).NFreqTable = 27
        RadioList(60).EepromBytes = 1024
        RadioList(60).Base = False
        RadioList(60).DTMF_Enc = True
        RadioList(60).SelCall_Enc = True
        RadioList(60).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(60).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(60).CallBox = True
        RadioList(60).ScanChan = False
        RadioList(60).Zfixed = False
        RadioList(60).ListenInEnab = True
        RadioList(60).Messages = True
        RadioList(60).NXDN = False
        RadioList(60).DMR = False
        RadioList(60).SevenSerEn = True
        RadioList(60).WidebandEn = False

        ' Entry 23 is an NXDN record whose picker row is the constant RQX127MHD_MODEL rather than
        ' a literal. Its ModelInfo 134 is shared with the DMR records at the slot named
        ' EE_ChanStruct and at 69.
        RadioList(23).DefNamePref = "RQX-117NX-XT".ToCharArray()
        RadioList(23).Name = "RQX-117NX-XT".ToCharArray()
        RadioList(23).fwrev = 41.01
        RadioList(23).DropDownPos = RQX127MHD_MODEL
        RadioList(23).ID_Num = 23
        RadioList(23).RadioType = 41
        RadioList(23).ModelInfo = 134
        RadioList(23).Band = 1
        RadioList(23).MaxChan = 1
        RadioList(23).ProcType = 5 '1,2,3,4,5,6
        RadioList(23).Compand = 1  '0 = No, 1 = Yes 
        RadioList(23).MemMapId = 46
        RadioList(23).FamilyType = 41 '5    '1,2,4,5
        RadioList(23).PWR_adj = 0
        RadioList(23).NFreqTable = 27
        RadioList(23).EepromBytes = 1024
        RadioList(23).Base = False
        RadioList(23).DTMF_Enc = True
        RadioList(23).SelCall_Enc = True
        RadioList(23).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(23).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(23).CallBox = True
        RadioList(23).ScanChan = False
        RadioList(23).Zfixed = False
        RadioList(23).ListenInEnab = True
        RadioList(23).Messages = True
        RadioList(23).NXDN = True
        RadioList(23).DMR = False
        RadioList(23).SevenSerEn = True
        RadioList(23).WidebandEn = False

        ' This fwrev-43 DMR record sits at the slot named EE_ChanStruct, on picker row 39.
        ' EE_ChanStruct is also the DropDownPos of entry 27, so changing that constant moves this
        ' slot and that record's row together.
        RadioList(EE_ChanStruct).DefNamePref = "RQX-117DMR-XT".ToCharArray()
        RadioList(EE_ChanStruct).Name = "RQX-117DMR-XT".ToCharArray()
        RadioList(EE_ChanStruct).fwrev = 43
        RadioList(EE_ChanStruct).DropDownPos = 39
        RadioList(EE_ChanStruct).ID_Num = EE_ChanStruct
        RadioList(EE_ChanStruct).RadioType = 43
        RadioList(EE_ChanStruct).ModelInfo = 134
        RadioList(EE_ChanStruct).Band = 1
        RadioList(EE_ChanStruct).MaxChan = 1
        RadioList(EE_ChanStruct).ProcType = 5 '1,2,3,4,5,6
        RadioList(EE_ChanStruct).Compand = 0  '0 = No, 1 = Yes
        RadioList(EE_ChanStruct).MemMapId = 47
        RadioList(EE_ChanStruct).FamilyType = 43 '5  '1,2,4,5
        RadioList(EE_ChanStruct).PWR_adj = 0
        RadioList(EE_ChanStruct).NFreqTable = 27
        RadioList(EE_ChanStruct).EepromBytes = 1024
        RadioList(EE_ChanStruct).Base = False
        RadioList(EE_ChanStruct).DTMF_Enc = True
        RadioList(EE_ChanStruct).SelCall_Enc = True
        RadioList(EE_ChanStruct).TwoTone_Enc = False '0=No 1=Yes
        RadioList(EE_ChanStruct).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(EE_ChanStruct).CallBox = True
        RadioList(EE_ChanStruct).ScanChan = False
        RadioList(EE_ChanStruct).Zfixed = False
        RadioList(EE_ChanStruct).ListenInEnab = True
        RadioList(EE_ChanStruct).Messages = True
        RadioList(EE_ChanStruct).NXDN = False
        RadioList(EE_ChanStruct).DMR = True
        RadioList(EE_ChanStruct).SevenSerEn = True
        RadioList(EE_ChanStruct).WidebandEn = False

        ' Entry 69 is the fwrev-43.5 sibling of the record at EE_ChanStruct. It has the same
        ' picker row 39 and ModelInfo 134, with FamilyType 12 instead of 43.
        RadioList(69).DefNamePref = "RQX-117DMR-XT".ToCharArray()
        RadioList(69).Name = "RQX-117DMR-XT".ToCharArray()
        RadioList(69).fwrev = 43.5
        RadioList(69).DropDownPos = 39
        RadioList(69).ID_Num = 69
        RadioList(69).RadioType = 43
        RadioList(69).ModelInfo = 134
        RadioList(69).Band = 1
        RadioList(69).MaxChan = 1
        RadioList(69).ProcType = 5 '1,2,3,4,5,6
        RadioList(69).Compand = 0  '0 = No, 1 = Yes
        RadioList(69).MemMapId = 47
        RadioList(69).FamilyType = 12 '5  '1,2,4,5
        RadioList(69).PWR_adj = 0
        RadioList(69).NFreqTable = 27
        RadioList(69).EepromBytes = 1024
        RadioList(69).Base = False
        RadioList(69).DTMF_Enc = True
        RadioList(69).SelCall_Enc = True
        RadioList(69).TwoTone_Enc = False '0=No 1=Yes
        RadioList(69).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(69).CallBox = True
        RadioList(69).ScanChan = False
        RadioList(69).Zfixed = False
        RadioList(69).ListenInEnab = True
        RadioList(69).Messages = True
        RadioList(69).NXDN = False
        RadioList(69).DMR = True
        RadioList(69).SevenSerEn = True
        RadioList(69).WidebandEn = False

        ' Entry 15 is the Canada counterpart of entry 13, with ModelInfo 78 (14 plus 64). Its
        ' picker row comes from EE_CallToneDuration, the same constant that indexes the 38.01 UHF
        ' Canada record further down, so both depend on one value.
        RadioList(15).DefNamePref = "RQX-127-XT-CANADA".ToCharArray()
        RadioList(15).Name = "RQX-127-XT-CANADA".ToCharArray()
        RadioList(15).fwrev = 38.01
        RadioList(15).DropDownPos = EE_CallToneDuration
        RadioList(15).ID_Num = 15
        RadioList(15).RadioType = EE_TX_QC1
        RadioList(15).ModelInfo = 78
        RadioList(15).Band = 1
        RadioList(15).MaxChan = 1
        RadioList(15).ProcType = 5 '1,2,3,4,5,6
        RadioList(15).Compand = 1  '0 = No, 1 = Yes
        RadioList(15).MemMapId = 45
        RadioList(15).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(15).PWR_adj = 0
        RadioList(15).NFreqTable = 2
        RadioList(15).EepromBytes = 1024
        RadioList(15).Base = False
        RadioList(15).DTMF_Enc = True
        RadioList(15).SelCall_Enc = True
        RadioList(15).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(15).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(15).CallBox = True
        RadioList(15).ScanChan = False
        RadioList(15).Zfixed = False
        RadioList(15).ListenInEnab = True
        RadioList(15).Messages = True
        RadioList(15).NXDN = False
        RadioList(15).DMR = False
        RadioList(15).SevenSerEn = True
        RadioList(15).WidebandEn = True

        ' Entry 55 is the firmware-54 partner of entry 15. It shares the picker row given by
        ' EE_CallToneDuration, ModelInfo 78 and the Canada settings.
        RadioList(55).DefNamePref = "RQX-127-XT-CANADA".ToCharArray()
        RadioList(55).Name = "RQX-127-XT-CANADA".ToCharArray()
        RadioList(55).fwrev = 54.01
        RadioList(55).DropDownPos = EE_CallToneDuration
        RadioList(55).ID_Num = 55
        RadioList(55).RadioType = 54
        RadioList(55).ModelInfo = 78
        RadioList(55).Band = 1
        RadioList(55).MaxChan = 1
        RadioList(55).ProcType = 6 '1,2,3,4,5,6
        RadioList(55).Compand = 1  '0 = No, 1 = Yes
        RadioList(55).MemMapId = 45
        RadioList(55).FamilyType = 54 '5  '1,2,4,5
        RadioList(55).PWR_adj = 0
        RadioList(55).NFreqTable = 2
        RadioList(55).EepromBytes = 1024
        RadioList(55).Base = False
        RadioList(55).DTMF_Enc = True
        RadioList(55).SelCall_Enc = True
        RadioList(55).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(55).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(55).CallBox = True
        RadioList(55).ScanChan = False
        RadioList(55).Zfixed = False
        RadioList(55).ListenInEnab = True
        RadioList(55).Messages = True
        RadioList(55).NXDN = False
        RadioList(55).DMR = False
        RadioList(55).SevenSerEn = True
        RadioList(55).WidebandEn = True

        ' Entry 61 is a VHF HD Canada record that exists only with fwrev 54.02. It points at
        ' picker row 18, and its ModelInfo comes from the constant RQX127CAHD_MODEL rather than
        ' from a literal.
        RadioList(61).DefNamePref = "RQX-127-HD-CANADA".ToCharArray()
        RadioList(61).Name = "RQX-127-HD-CANADA".ToCharArray()
        RadioList(61).fwrev = 54.02
        RadioList(61).DropDownPos = 18
        RadioList(61).ID_Num = 61
        RadioList(61).RadioType = 54
        RadioList(61).ModelInfo = RQX127CAHD_MODEL
        RadioList(61).Band = 1
        RadioList(61).MaxChan = 1
        RadioList(61).ProcType = 6 '1,2,3,4,5,6
        RadioList(61).Compand = 1  '0 = No, 1 = Yes
        RadioList(61).MemMapId = 45
        RadioList(61).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(61).PWR_adj = 0
        RadioList(61).NFreqTable = 2
        RadioList(61).EepromBytes = 1024
        RadioList(61).Base = False
        RadioList(61).DTMF_Enc = True
        RadioList(61).SelCall_Enc = True
        RadioList(61).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(61).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(61).CallBox = True
        RadioList(61).ScanChan = False
        RadioList(61).Zfixed = False
        RadioList(61).ListenInEnab = True
        RadioList(61).Messages = True
        RadioList(61).NXDN = False
        RadioList(61).DMR = False
        RadioList(61).SevenSerEn = True
        RadioList(61).WidebandEn = True

        ' Entry 24 is the NXDN Canada record for picker row 29. ModelInfo 198 is entry 23's 134
        ' plus 64, and it has NFreqTable 2 and WidebandEn True like the other Canada-named
        ' records.
        RadioList(24).DefNamePref = "RQX-117NX-XT-CANADA".ToCharArray()
        RadioList(24).Name = "RQX-117NX-XT-CANADA".ToCharArray()
        RadioList(24).fwrev = 41.01
        RadioList(24).DropDownPos = 29
        RadioList(24).ID_Num = 24
        RadioList(24).RadioType = 41
        RadioList(24).ModelInfo = 198
        RadioList(24).Band = 1
        RadioList(24).MaxChan = 1
        RadioList(24).ProcType = 5 '1,2,3,4,5,6
        RadioList(24).Compand = 1  '0 = No, 1 = Yes
        RadioList(24).MemMapId = 46
        RadioList(24).FamilyType = 41 '5  '1,2,4,5
        RadioList(24).PWR_adj = 0
        RadioList(24).NFreqTable = 2
        RadioList(24).EepromBytes = 1024
        RadioList(24).Base = False
        RadioList(24).DTMF_Enc = True
        RadioList(24).SelCall_Enc = True
        RadioList(24).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(24).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(24).CallBox = True
        RadioList(24).ScanChan = False
        RadioList(24).Zfixed = False
        RadioList(24).ListenInEnab = True
        RadioList(24).Messages = True
        RadioList(24).NXDN = True
        RadioList(24).DMR = False
        RadioList(24).SevenSerEn = True
        RadioList(24).WidebandEn = True

        ' Entry 33 is a fwrev-43 DMR Canada record. Its picker row is the constant NTABS3, which
        ' is also the slot of entry 0's firmware-54 partner. Its ModelInfo 198 is shared with
        ' entries 24 and 70.
        RadioList(33).DefNamePref = "RQX-117DMR-XT-CANADA".ToCharArray()
        RadioList(33).Name = "RQX-117DMR-XT-CANADA".ToCharArray()
        RadioList(33).fwrev = 43
        RadioList(33).DropDownPos = NTABS3
        RadioList(33).ID_Num = 33
        RadioList(33).RadioType = 43
        RadioList(33).ModelInfo = 198
        RadioList(33).Band = 1
        RadioList(33).MaxChan = 1
        RadioList(33).ProcType = 5 '1,2,3,4,5,6
        RadioList(33).Compand = 0  '0 = No, 1 = Yes
        RadioList(33).MemMapId = 47
        RadioList(33).FamilyType = 43 '5  '1,2,4,5
        RadioList(33).PWR_adj = 0
        RadioList(33).NFreqTable = 2
        RadioList(33).EepromBytes = 1024
        RadioList(33).Base = False
        RadioList(33).DTMF_Enc = True
        RadioList(33).SelCall_Enc = True
        RadioList(33).TwoTone_Enc = False '0=No 1=Yes
        RadioList(33).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(33).CallBox = True
        RadioList(33).ScanChan = False
        RadioList(33).Zfixed = False
        RadioList(33).ListenInEnab = True
        RadioList(33).Messages = True
        RadioList(33).NXDN = False
        RadioList(33).DMR = True
        RadioList(33).SevenSerEn = True
        RadioList(33).WidebandEn = True

        ' Entry 70 is the fwrev-43.5 sibling of entry 33. It has the same picker row NTABS3 and
        ' ModelInfo 198, with FamilyType 12.
        RadioList(70).DefNamePref = "RQX-117DMR-XT-CANADA".ToCharArray()
        RadioList(70).Name = "RQX-117DMR-XT-CANADA".ToCharArray()
        RadioList(70).fwrev = 43.5
        RadioList(70).DropDownPos = NTABS3
        RadioList(70).ID_Num = 70
        RadioList(70).RadioType = 43
        RadioList(70).ModelInfo = 198
        RadioList(70).Band = 1
        RadioList(70).MaxChan = 1
        RadioList(70).ProcType = 5 '1,2,3,4,5,6
        RadioList(70).Compand = 0  '0 = No, 1 = Yes
        RadioList(70).MemMapId = 47
        RadioList(70).FamilyType = 12 '5  '1,2,4,5
        RadioList(70).PWR_adj = 0
        RadioList(70).NFreqTable = 2
        RadioList(70).EepromBytes = 1024
        RadioList(70).Base = False
        RadioList(70).DTMF_Enc = True
        RadioList(70).SelCall_Enc = True
        RadioList(70).TwoTone_Enc = False '0=No 1=Yes
        RadioList(70).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(70).CallBox = True
        RadioList(70).ScanChan = False
        RadioList(70).Zfixed = False
        RadioList(70).ListenInEnab = True
        RadioList(70).Messages = True
        RadioList(70).NXDN = False
        RadioList(70).DMR = True
        RadioList(70).SevenSerEn = True
        RadioList(70).WidebandEn = True

        ' Entry 16 is a UHF record with the wider feature set, on picker row 19. ModelInfo 5 is
        ' entry 10's 4 plus 1, the same VHF-to-UHF step as between entries 0 and 6.
        RadioList(16).DefNamePref = "RQX-417".ToCharArray()
        RadioList(16).Name = "RQX-417".ToCharArray()
        RadioList(16).fwrev = 38.01
        RadioList(16).DropDownPos = 19
        RadioList(16).ID_Num = 16
        RadioList(16).RadioType = EE_TX_QC1
        RadioList(16).ModelInfo = 5
        RadioList(16).Band = 0
        RadioList(16).MaxChan = 1
        RadioList(16).ProcType = 5 '1,2,3,4,5,6
        RadioList(16).Compand = 1  '0 = No, 1 = Yes 
        RadioList(16).MemMapId = 45
        RadioList(16).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(16).PWR_adj = 0
        RadioList(16).NFreqTable = 114
        RadioList(16).EepromBytes = 1024
        RadioList(16).Base = False
        RadioList(16).DTMF_Enc = True
        RadioList(16).SelCall_Enc = True
        RadioList(16).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(16).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(16).CallBox = True
        RadioList(16).ScanChan = False
        RadioList(16).Zfixed = False
        RadioList(16).ListenInEnab = True
        RadioList(16).Messages = True
        RadioList(16).NXDN = False
        RadioList(16).DMR = False
        RadioList(16).SevenSerEn = True
        RadioList(16).WidebandEn = False

        ' Entry 56 is the firmware-54 partner of entry 16 on picker row 19. It keeps ModelInfo 5,
        ' Band 0 and NFreqTable 114.
        RadioList(56).DefNamePref = "RQX-417".ToCharArray()
        RadioList(56).Name = "RQX-417".ToCharArray()
        RadioList(56).fwrev = 54.01
        RadioList(56).DropDownPos = 19
        RadioList(56).ID_Num = 56
        RadioList(56).RadioType = 54
        RadioList(56).ModelInfo = 5
        RadioList(56).Band = 0
        RadioList(56).MaxChan = 1
        RadioList(56).ProcType = 6 '1,2,3,4,5,6
        RadioList(56).Compand = 1  '0 = No, 1 = Yes 
        RadioList(56).MemMapId = 45
        RadioList(56).FamilyType = 54 '5    '1,2,4,5
        RadioList(56).PWR_adj = 0
        RadioList(56).NFreqTable = 114
        RadioList(56).EepromBytes = 1024
        RadioList(56).Base = False
        RadioList(56).DTMF_Enc = True
        RadioList(56).SelCall_Enc = True
        RadioList(56).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(56).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(56).CallBox = True
        RadioList(56).ScanChan = False
        RadioList(56).Zfixed = False
        RadioList(56).ListenInEnab = True
        RadioList(56).Messages = True
        RadioList(56).NXDN = False
        RadioList(56).DMR = False
        RadioList(56).SevenSerEn = True
        RadioList(56).WidebandEn = False

        ' Entry 25 is the UHF NXDN record on picker row 30. ModelInfo 133 is entry 16's 5 plus
        ' 128, and it has MemMapId 46 and no firmware-54 partner.
        RadioList(25).DefNamePref = "RQX-417NX".ToCharArray()
        RadioList(25).Name = "RQX-417NX".ToCharArray()
        RadioList(25).fwrev = 41.01
        RadioList(25).DropDownPos = 30
        RadioList(25).ID_Num = 25
        RadioList(25).RadioType = 41
        RadioList(25).ModelInfo = 133
        RadioList(25).Band = 0
        RadioList(25).MaxChan = 1
        RadioList(25).ProcType = 5 '1,2,3,4,5,6
        RadioList(25).Compand = 1  '0 = No, 1 = Yes 
        RadioList(25).MemMapId = 46
        RadioList(25).FamilyType = 41 '5    '1,2,4,5
        RadioList(25).PWR_adj = 0
        RadioList(25).NFreqTable = 114
        RadioList(25).EepromBytes = 1024
        RadioList(25).Base = False
        RadioList(25).DTMF_Enc = True
        RadioList(25).SelCall_Enc = True
        RadioList(25).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(25).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(25).CallBox = True
        RadioList(25).ScanChan = False
        RadioList(25).Zfixed = False
        RadioList(25).ListenInEnab = True
        RadioList(25).Messages = True
        RadioList(25).NXDN = True
        RadioList(25).DMR = False
        RadioList(25).SevenSerEn = True
        RadioList(25).WidebandEn = False

        ' Entry 34 is the fwrev-43 UHF DMR record on picker row 41. It shares ModelInfo 133 with
        ' entry 25, so the DMR flag and MemMapId 47 are what separate the two.
        RadioList(34).DefNamePref = "RQX-417DMR".ToCharArray()
        RadioList(34).Name = "RQX-417DMR".ToCharArray()
        RadioList(34).fwrev = 43
        RadioList(34).DropDownPos = 41
        RadioList(34).ID_Num = 34
        RadioList(34).RadioType = 43
        RadioList(34).ModelInfo = 133
        RadioList(34).Band = 0
        RadioList(34).MaxChan = 1
        RadioList(34).ProcType = 5 '1,2,3,4,5,6
        RadioList(34).Compand = 0  '0 = No, 1 = Yes 
        RadioList(34).MemMapId = 47
        RadioList(34).FamilyType = 43 '5    '1,2,4,5
        RadioList(34).PWR_adj = 0
        RadioList(34).NFreqTable = 114
        RadioList(34).EepromBytes = 1024
        RadioList(34).Base = False
        RadioList(34).DTMF_Enc = True
        RadioList(34).SelCall_Enc = True
        RadioList(34).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(34).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(34).CallBox = True
        RadioList(34).ScanChan = False
        RadioList(34).Zfixed = False
        RadioList(34).ListenInEnab = True
        RadioList(34).Messages = True
        RadioList(34).NXDN = False
        RadioList(34).DMR = True
        RadioList(34).SevenSerEn = True
        RadioList(34).WidebandEn = False

        ' Entry 71 is the fwrev-43.5 sibling of entry 34, on picker row 41 with ModelInfo 133 and
        ' FamilyType 12.
        RadioList(71).DefNamePref = "RQX-417DMR".ToCharArray()
        RadioList(71).Name = "RQX-417DMR".ToCharArray()
        RadioList(71).fwrev = 43.5
        RadioList(71).DropDownPos = 41
        RadioList(71).ID_Num = 71
        RadioList(71).RadioType = 43
        RadioList(71).ModelInfo = 133
        RadioList(71).Band = 0
        RadioList(71).MaxChan = 1
        RadioList(71).ProcType = 5 '1,2,3,4,5,6
        RadioList(71).Compand = 0  '0 = No, 1 = Yes 
        RadioList(71).MemMapId = 47
        RadioList(71).FamilyType = 12 '5    '1,2,4,5
        RadioList(71).PWR_adj = 0
        RadioList(71).NFreqTable = 114
        RadioList(71).EepromBytes = 1024
        RadioList(71).Base = False
        RadioList(71).DTMF_Enc = True
        RadioList(71).SelCall_Enc = True
        RadioList(71).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(71).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(71).CallBox = True
        RadioList(71).ScanChan = False
        RadioList(71).Zfixed = False
        RadioList(71).ListenInEnab = True
        RadioList(71).Messages = True
        RadioList(71).NXDN = False
        RadioList(71).DMR = True
        RadioList(71).SevenSerEn = True
        RadioList(71).WidebandEn = False

        ' This UHF Canada record sits at the slot named EE_CallToneDuration. ModelInfo 69 is entry
        ' 16's 5 plus 64. The same constant is the DropDownPos of entries 15 and 55, so this slot
        ' and their picker row move together.
        RadioList(EE_CallToneDuration).DefNamePref = "RQX-417-CANADA".ToCharArray()
        RadioList(EE_CallToneDuration).Name = "RQX-417-CANADA".ToCharArray()
        RadioList(EE_CallToneDuration).fwrev = 38.01
        RadioList(EE_CallToneDuration).DropDownPos = 20
        RadioList(EE_CallToneDuration).ID_Num = EE_CallToneDuration
        RadioList(EE_CallToneDuration).RadioType = EE_TX_QC1
        RadioList(EE_CallToneDuration).ModelInfo = 69
        RadioList(EE_CallToneDuration).Band = 0
        RadioList(EE_CallToneDuration).MaxChan = 1
        RadioList(EE_CallToneDuration).ProcType = 5 '1,2,3,4,5,6
        RadioList(EE_CallToneDuration).Compand = 1  '0 = No, 1 = Yes
        RadioList(EE_CallToneDuration).MemMapId = 45
        RadioList(EE_CallToneDuration).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(EE_CallToneDuration).PWR_adj = 0
        RadioList(EE_CallToneDuration).NFreqTable = 2
        RadioList(EE_CallToneDuration).EepromBytes = 1024
        RadioList(EE_CallToneDuration).Base = False
        RadioList(EE_CallToneDuration).DTMF_Enc = True
        RadioList(EE_CallToneDuration).SelCall_Enc = True
        RadioList(EE_CallToneDuration).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(EE_CallToneDuration).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(EE_CallToneDuration).CallBox = True
        RadioList(EE_CallToneDuration).ScanChan = False
        RadioList(EE_CallToneDuration).Zfixed = False
        RadioList(EE_CallToneDuration).ListenInEnab = True
        RadioList(EE_CallToneDuration).Messages = True
        RadioList(EE_CallToneDuration).NXDN = False
        RadioList(EE_CallToneDuration).DMR = False
        RadioList(EE_CallToneDuration).SevenSerEn = True
        RadioList(EE_CallToneDuration).WidebandEn = True

        ' Entry 57 is the firmware-54 partner of the record at EE_CallToneDuration. It points at
        ' the same picker row 20 and keeps ModelInfo 69 and the Canada settings.
        RadioList(57).DefNamePref = "RQX-417-CANADA".ToCharArray()
        RadioList(57).Name = "RQX-417-CANADA".ToCharArray()
        RadioList(57).fwrev = 54.01
        RadioList(57).DropDownPos = 20
        RadioList(57).ID_Num = 57
        RadioList(57).RadioType = 54
        RadioList(57).ModelInfo = 69
        RadioList(57).Band = 0
        RadioList(57).MaxChan = 1
        RadioList(57).ProcType = 6 '1,2,3,4,5,6
        RadioList(57).Compand = 1  '0 = No, 1 = Yes
        RadioList(57).MemMapId = 45
        RadioList(57).FamilyType = 54 '5  '1,2,4,5
        RadioList(57).PWR_adj = 0
        RadioList(57).NFreqTable = 2
        RadioList(57).EepromBytes = 1024
        RadioList(57).Base = False
        RadioList(57).DTMF_Enc = True
        RadioList(57).SelCall_Enc = True
        RadioList(57).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(57).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(57).CallBox = True
        RadioList(57).ScanChan = False
        RadioList(57).Zfixed = False
        RadioList(57).ListenInEnab = True
        RadioList(57).Messages = True
        RadioList(57).NXDN = False
        RadioList(57).DMR = False
        RadioList(57).SevenSerEn = True
        RadioList(57).WidebandEn = True

        ' Entry 26 is the UHF NXDN Canada record. ModelInfo 197 is entry 25's 133 plus 64, and its
        ' picker row is the constant EE_EFlag4, which is also the slot of a VHF DMR Canada record.
        RadioList(26).DefNamePref = "RQX-417NX-CANADA".ToCharArray()
        RadioList(26).Name = "RQX-417NX-CANADA".ToCharArray()
        RadioList(26).fwrev = 41.01
        RadioList(26).DropDownPos = EE_EFlag4
        RadioList(26).ID_Num = 26
        RadioList(26).RadioType = 41
        RadioList(26).ModelInfo = 197
        RadioList(26).Band = 0
        RadioList(26).MaxChan = 1
        RadioList(26).ProcType = 5 '1,2,3,4,5,6
        RadioList(26).Compand = 1  '0 = No, 1 = Yes
        RadioList(26).MemMapId = 46
        RadioList(26).FamilyType = 41 '5  '1,2,4,5
        RadioList(26).PWR_adj = 0
        RadioList(26).NFreqTable = 2
        RadioList(26).EepromBytes = 1024
        RadioList(26).Base = False
        RadioList(26).DTMF_Enc = True
        RadioList(26).SelCall_Enc = True
        RadioList(26).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(26).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(26).CallBox = True
        RadioList(26).ScanChan = False
        RadioList(26).Zfixed = False
        RadioList(26).ListenInEnab = True
        RadioList(26).Messages = True
        RadioList(26).NXDN = True
        RadioList(26).DMR = False
        RadioList(26).SevenSerEn = True
        RadioList(26).WidebandEn = True

        ' Entry 35 is the fwrev-43 UHF DMR Canada record on picker row 42. It shares ModelInfo 197
        ' with entry 26 and has Compand 0 and MemMapId 47.
        RadioList(35).DefNamePref = "RQX-417DMR-CANADA".ToCharArray()
        RadioList(35).Name = "RQX-417DMR-CANADA".ToCharArray()
        RadioList(35).fwrev = 43
        RadioList(35).DropDownPos = 42
        RadioList(35).ID_Num = 35
        RadioList(35).RadioType = 43
        RadioList(35).ModelInfo = 197
        RadioList(35).Band = 0
        RadioList(35).MaxChan = 1
        RadioList(35).ProcType = 5 '1,2,3,4,5,6
        RadioList(35).Compand = 0  '0 = No, 1 = Yes
        RadioList(35).MemMapId = 47
        RadioList(35).FamilyType = 43 '5  '1,2,4,5
        RadioList(35).PWR_adj = 0
        RadioList(35).NFreqTable = 2
        RadioList(35).EepromBytes = 1024
        RadioList(35).Base = False
        RadioList(35).DTMF_Enc = True
        RadioList(35).SelCall_Enc = True
        RadioList(35).TwoTone_Enc = False '0=No 1=Yes
        RadioList(35).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(35).CallBox = True
        RadioList(35).ScanChan = False
        RadioList(35).Zfixed = False
        RadioList(35).ListenInEnab = True
        RadioList(35).Messages = True
        RadioList(35).NXDN = False
        RadioList(35).DMR = True
        RadioList(35).SevenSerEn = True
        RadioList(35).WidebandEn = True

        ' Entry 72 is the fwrev-43.5 sibling of entry 35, on picker row 42 with FamilyType 12.
        RadioList(72).DefNamePref = "RQX-417DMR-CANADA".ToCharArray()
        RadioList(72).Name = "RQX-417DMR-CANADA".ToCharArray()
        RadioList(72).fwrev = 43.5
        RadioList(72).DropDownPos = 42
        RadioList(72).ID_Num = 72
        RadioList(72).RadioType = 43
        RadioList(72).ModelInfo = 197
        RadioList(72).Band = 0
        RadioList(72).MaxChan = 1
        RadioList(72).ProcType = 5 '1,2,3,4,5,6
        RadioList(72).Compand = 0  '0 = No, 1 = Yes
        RadioList(72).MemMapId = 47
        RadioList(72).FamilyType = 12 '5  '1,2,4,5
        RadioList(72).PWR_adj = 0
        RadioList(72).NFreqTable = 2
        RadioList(72).EepromBytes = 1024
        RadioList(72).Base = False
        RadioList(72).DTMF_Enc = True
        RadioList(72).SelCall_Enc = True
        RadioList(72).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(72).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(72).CallBox = True
        RadioList(72).ScanChan = False
        RadioList(72).Zfixed = False
        RadioList(72).ListenInEnab = True
        RadioList(72).Messages = True
        RadioList(72).NXDN = False
        RadioList(72).DMR = True
        RadioList(72).SevenSerEn = True
        RadioList(72).WidebandEn = True

        ' Entry 18 is the UHF counterpart of entry 13, on picker row 21. ModelInfo 15 is 14 plus
        ' 1, the same VHF-to-UHF step again.
        RadioList(18).DefNamePref = "RQX-427-XT".ToCharArray()
        RadioList(18).Name = "RQX-427-XT".ToCharArray()
        RadioList(18).fwrev = 38.01
        RadioList(18).DropDownPos = 21
        RadioList(18).ID_Num = 18
        RadioList(18).RadioType = EE_TX_QC1
        RadioList(18).ModelInfo = 15
        RadioList(18).Band = 0
        RadioList(18).MaxChan = 1
        RadioList(18).ProcType = 5 '1,2,3,4,5,6
        RadioList(18).Compand = 1  '0 = No, 1 = Yes 
        RadioList(18).MemMapId = 45
        RadioList(18).FamilyType = EE_TX_QC1 '5    '1,2,4,5
        RadioList(18).PWR_adj = 0
        RadioList(18).NFreqTable = 114
        RadioList(18).EepromBytes = 1024
        RadioList(18).Base = False
        RadioList(18).DTMF_Enc = True
        RadioList(18).SelCall_Enc = True
        RadioList(18).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(18).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(18).CallBox = True
        RadioList(18).ScanChan = False
        RadioList(18).Zfixed = False
        RadioList(18).ListenInEnab = True
        RadioList(18).Messages = True
        RadioList(18).NXDN = False
        RadioList(18).DMR = False
        RadioList(18).SevenSerEn = True
        RadioList(18).WidebandEn = False

        ' Entry 58 is the firmware-54 partner of entry 18 on picker row 21. It has the same
        ' ModelInfo 15, Band 0 and NFreqTable 114.
        RadioList(58).DefNamePref = "RQX-427-XT".ToCharArray()
        RadioList(58).Name = "RQX-427-XT".ToCharArray()
        RadioList(58).fwrev = 54.01
        RadioList(58).DropDownPos = 21
        RadioList(58).ID_Num = 58
        RadioList(58).RadioType = 54
        RadioList(58).ModelInfo = 15
        RadioList(58).Band = 0
        RadioList(58).MaxChan = 1
        RadioList(58).ProcType = 6 '1,2,3,4,5,6
        RadioList(58).Compand = 1  '0 = No, 1 = Yes 
        RadioList(58).MemMapId = 45
        RadioList(58).FamilyType = 54 '5    '1,2,4,5
        RadioList(58).PWR_adj = 0
        RadioList(58).NFreqTable = 114
        RadioList(58).EepromBytes = 1024
        RadioList(58).Base = False
        RadioList(58).DTMF_Enc = True
        RadioList(58).SelCall_Enc = True
        RadioList(58).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(58).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(58).CallBox = True
        RadioList(58).ScanChan = False
        RadioList(58).Zfixed = False
        RadioList(58).ListenInEnab = True
        RadioList(58).Messages = True
        RadioList(58).NXDN = False
        RadioList(58).DMR = False
        RadioList(58).SevenSerEn = True
        RadioList(58).WidebandEn = False

        ' Entry 63 is a UHF HD record that exists only with fwrev 54.02, on picker row 22.
        ' ModelInfo 13 is entry 60's 12 plus 1, matching the step between other VHF and UHF pairs.
        RadioList(63).DefNamePref = "RQX-427-HD".ToCharArray()
        RadioList(63).Name = "RQX-427-HD".ToCharArray()
        RadioList(63).fwrev = 54.02
        RadioList(63).DropDownPos = 22
        RadioList(63).ID_Num = 63
        RadioList(63).RadioType = 54
        RadioList(63).ModelInfo = 13
        RadioList(63).Band = 0
        RadioList(63).MaxChan = 1
        RadioList(63).ProcType = 6 '1,2,3,4,5,6
        RadioList(63).Compand = 1  '0 = No, 1 = Yes 
        RadioList(63).MemMapId = 45
        RadioList(63).FamilyType = 54 '5    '1,2,4,5
        RadioList(63).PWR_adj = 0
        RadioList(63).NFreqTable = 114
        RadioList(63).EepromBytes = 1024
        RadioList(63).Base = False
        RadioList(63).DTMF_Enc = True
        RadioList(63).SelCall_Enc = True
        RadioList(63).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(63).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(63).CallBox = True
        RadioList(63).ScanChan = False
        RadioList(63).Zfixed = False
        RadioList(63).ListenInEnab = True
        RadioList(63).Messages = True
        RadioList(63).NXDN = False
        RadioList(63).DMR = False
        RadioList(63).SevenSerEn = True
        RadioList(63).WidebandEn = False

        ' Entry 27 is a UHF NXDN record whose picker row is the constant EE_ChanStruct. Its
        ' ModelInfo 135 is shared with the DMR records at EE_RX_QC1 and 73.
        RadioList(27).DefNamePref = "RQX-417NX-XT".ToCharArray()
        RadioList(27).Name = "RQX-417NX-XT".ToCharArray()
        RadioList(27).fwrev = 41.01
        RadioList(27).DropDownPos = EE_ChanStruct
        RadioList(27).ID_Num = 27
        RadioList(27).RadioType = 41
        RadioList(27).ModelInfo = 135
        RadioList(27).Band = 0
        RadioList(27).MaxChan = 1
        RadioList(27).ProcType = 5 '1,2,3,4,5,6
        RadioList(27).Compand = 1  '0 = No, 1 = Yes 
        RadioList(27).MemMapId = 46
        RadioList(27).FamilyType = 41 '5    '1,2,4,5
        RadioList(27).PWR_adj = 0
        RadioList(27).NFreqTable = 114
        RadioList(27).EepromBytes = 1024
        RadioList(27).Base = False
        RadioList(27).DTMF_Enc = True
        RadioList(27).SelCall_Enc = True
        RadioList(27).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(27).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(27).CallBox = True
        RadioList(27).ScanChan = False
        RadioList(27).Zfixed = False
        RadioList(27).ListenInEnab = True
        RadioList(27).Messages = True
        RadioList(27).NXDN = True
        RadioList(27).DMR = False
        RadioList(27).SevenSerEn = True
        RadioList(27).WidebandEn = False

        ' Entry 65 is the UHF NXDN HD record on picker row 33. ModelInfo 141 is entry 63's 13 plus
        ' 128, and the same value appears on the DMR records 20 and 67.
        RadioList(65).DefNamePref = "RQX-417NX-HD".ToCharArray()
        RadioList(65).Name = "RQX-417NX-HD".ToCharArray()
        RadioList(65).fwrev = 41.01
        RadioList(65).DropDownPos = 33
        RadioList(65).ID_Num = 65
        RadioList(65).RadioType = 41
        RadioList(65).ModelInfo = 141
        RadioList(65).Band = 0
        RadioList(65).MaxChan = 1
        RadioList(65).ProcType = 5 '1,2,3,4,5,6
        RadioList(65).Compand = 1  '0 = No, 1 = Yes 
        RadioList(65).MemMapId = 46
        RadioList(65).FamilyType = 41 '5    '1,2,4,5
        RadioList(65).PWR_adj = 0
        RadioList(65).NFreqTable = 114
        RadioList(65).EepromBytes = 1024
        RadioList(65).Base = False
        RadioList(65).DTMF_Enc = True
        RadioList(65).SelCall_Enc = True
        RadioList(65).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(65).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(65).CallBox = True
        RadioList(65).ScanChan = False
        RadioList(65).Zfixed = False
        RadioList(65).ListenInEnab = True
        RadioList(65).Messages = True
        RadioList(65).NXDN = True
        RadioList(65).DMR = False
        RadioList(65).SevenSerEn = True
        RadioList(65).WidebandEn = False

        ' This fwrev-43 UHF DMR record sits at the slot named EE_RX_QC1, on picker row 43. It
        ' shares ModelInfo 135 with entry 27, and entry 73 is its fwrev-43.5 sibling.
        RadioList(EE_RX_QC1).DefNamePref = "RQX-417DMR-XT".ToCharArray()
        RadioList(EE_RX_QC1).Name = "RQX-417DMR-XT".ToCharArray()
        RadioList(EE_RX_QC1).fwrev = 43
        RadioList(EE_RX_QC1).DropDownPos = 43
        RadioList(EE_RX_QC1).ID_Num = EE_RX_QC1
        RadioList(EE_RX_QC1).RadioType = 43
        RadioList(EE_RX_QC1).ModelInfo = 135
        RadioList(EE_RX_QC1).Band = 0
        RadioList(EE_RX_QC1).MaxChan = 1
        RadioList(EE_RX_QC1).ProcType = 5 '1,2,3,4,5,6
        RadioList(EE_RX_QC1).Compand = 0  '0 = No, 1 = Yes 
        RadioList(EE_RX_QC1).MemMapId = 47
        RadioList(EE_RX_QC1).FamilyType = 43 '5    '1,2,4,5
        RadioList(EE_RX_QC1).PWR_adj = 0
        RadioList(EE_RX_QC1).NFreqTable = 114
        RadioList(EE_RX_QC1).EepromBytes = 1024
        RadioList(EE_RX_QC1).Base = False
        RadioList(EE_RX_QC1).DTMF_Enc = True
        RadioList(EE_RX_QC1).SelCall_Enc = True
        RadioList(EE_RX_QC1).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(EE_RX_QC1).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(EE_RX_QC1).CallBox = True
        RadioList(EE_RX_QC1).ScanChan = False
        RadioList(EE_RX_QC1).Zfixed = False
        RadioList(EE_RX_QC1).ListenInEnab = True
        RadioList(EE_RX_QC1).Messages = True
        RadioList(EE_RX_QC1).NXDN = False
        RadioList(EE_RX_QC1).DMR = True
        RadioList(EE_RX_QC1).SevenSerEn = True
        RadioList(EE_RX_QC1).WidebandEn = False

        ' Entry 20 is the fwrev-43 UHF DMR HD record on picker row 44. Its ModelInfo 141 matches
        ' entry 65, and entry 67 is its 43.5 sibling.
        RadioList(20).DefNamePref = "RQX-417DMR-HD".ToCharArray()
        RadioList(20).Name = "RQX-417DMR-HD".ToCharArray()
        RadioList(20).fwrev = 43
        RadioList(20).DropDownPos = 44
        RadioList(20).ID_Num = 20
        RadioList(20).RadioType = 43
        RadioList(20).ModelInfo = 141
        RadioList(20).Band = 0
        RadioList(20).MaxChan = 1
        RadioList(20).ProcType = 5 '1,2,3,4,5,6
        RadioList(20).Compand = 0  '0 = No, 1 = Yes 
        RadioList(20).MemMapId = 47
        RadioList(20).FamilyType = 43 '5    '1,2,4,5
        RadioList(20).PWR_adj = 0
        RadioList(20).NFreqTable = 114
        RadioList(20).EepromBytes = 1024
        RadioList(20).Base = False
        RadioList(20).DTMF_Enc = True
        RadioList(20).SelCall_Enc = True
        RadioList(20).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(20).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(20).CallBox = True
        RadioList(20).ScanChan = False
        RadioList(20).Zfixed = False
        RadioList(20).ListenInEnab = True
        RadioList(20).Messages = True
        RadioList(20).NXDN = False
        RadioList(20).DMR = True
        RadioList(20).SevenSerEn = True
        RadioList(20).WidebandEn = False

        ' Entry 37 is the fwrev-43 UHF DMR record named for Canada, on picker row 45. ModelInfo
        ' 199 is 135 plus 64, and it has WidebandEn True like the other Canada-named records.
        RadioList(37).DefNamePref = "RQX-417DMR-XT-CANADA".ToCharArray()
        RadioList(37).Name = "RQX-417DMR-XT-CANADA".ToCharArray()
        RadioList(37).fwrev = 43
        RadioList(37).DropDownPos = 45
        RadioList(37).ID_Num = 37
        RadioList(37).RadioType = 43
        RadioList(37).ModelInfo = 199
        RadioList(37).Band = 0
        RadioList(37).MaxChan = 1
        RadioList(37).ProcType = 5 '1,2,3,4,5,6
        RadioList(37).Compand = 0  '0 = No, 1 = Yes
        RadioList(37).MemMapId = 47
        RadioList(37).FamilyType = 43 '5  '1,2,4,5
        RadioList(37).PWR_adj = 0
        RadioList(37).NFreqTable = 114
        RadioList(37).EepromBytes = 1024
        RadioList(37).Base = False
        RadioList(37).DTMF_Enc = True
        RadioList(37).SelCall_Enc = True
        RadioList(37).TwoTone_Enc = False '0=No 1=Yes
        RadioList(37).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(37).CallBox = True
        RadioList(37).ScanChan = False
        RadioList(37).Zfixed = False
        RadioList(37).ListenInEnab = True
        RadioList(37).Messages = True
        RadioList(37).NXDN = False
        RadioList(37).DMR = True
        RadioList(37).SevenSerEn = True
        RadioList(37).WidebandEn = True

        ' Entry 29 is the fwrev-43 UHF DMR HD record named for Canada, on picker row 46, the last
        ' picker row. ModelInfo 205 is entry 20's 141 plus 64.
        RadioList(29).DefNamePref = "RQX-417DMR-HD-CANADA".ToCharArray()
        RadioList(29).Name = "RQX-417DMR-HD-CANADA".ToCharArray()
        RadioList(29).fwrev = 43
        RadioList(29).DropDownPos = 46
        RadioList(29).ID_Num = 29
        RadioList(29).RadioType = 43
        RadioList(29).ModelInfo = 205
        RadioList(29).Band = 0
        RadioList(29).MaxChan = 1
        RadioList(29).ProcType = 5 '1,2,3,4,5,6
        RadioList(29).Compand = 0  '0 = No, 1 = Yes
        RadioList(29).MemMapId = 47
        RadioList(29).FamilyType = 43 '5  '1,2,4,5
        RadioList(29).PWR_adj = 0
        RadioList(29).NFreqTable = 114
        RadioList(29).EepromBytes = 1024
        RadioList(29).Base = False
        RadioList(29).DTMF_Enc = True
        RadioList(29).SelCall_Enc = True
        RadioList(29).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(29).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(29).CallBox = True
        RadioList(29).ScanChan = False
        RadioList(29).Zfixed = False
        RadioList(29).ListenInEnab = True
        RadioList(29).Messages = True
        RadioList(29).NXDN = False
        RadioList(29).DMR = True
        RadioList(29).SevenSerEn = True
        RadioList(29).WidebandEn = True

        ' Entry 73 is the fwrev-43.5 sibling of the record at EE_RX_QC1. It has the same picker
        ' row 43 and ModelInfo 135, with FamilyType 12.
        RadioList(73).DefNamePref = "RQX-417DMR-XT".ToCharArray()
        RadioList(73).Name = "RQX-417DMR-XT".ToCharArray()
        RadioList(73).fwrev = 43.5
        RadioList(73).DropDownPos = 43
        RadioList(73).ID_Num = 73
        RadioList(73).RadioType = 43
        RadioList(73).ModelInfo = 135
        RadioList(73).Band = 0
        RadioList(73).MaxChan = 1
        RadioList(73).ProcType = 5 '1,2,3,4,5,6
        RadioList(73).Compand = 0  '0 = No, 1 = Yes 
        RadioList(73).MemMapId = 47
        RadioList(73).FamilyType = 12 '5    '1,2,4,5
        RadioList(73).PWR_adj = 0
        RadioList(73).NFreqTable = 114
        RadioList(73).EepromBytes = 1024
        RadioList(73).Base = False
        RadioList(73).DTMF_Enc = True
        RadioList(73).SelCall_Enc = True
        RadioList(73).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(73).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(73).CallBox = True
        RadioList(73).ScanChan = False
        RadioList(73).Zfixed = False
        RadioList(73).ListenInEnab = True
        RadioList(73).Messages = True
        RadioList(73).NXDN = False
        RadioList(73).DMR = True
        RadioList(73).SevenSerEn = True
        RadioList(73).WidebandEn = False

        ' Entry 67 is the fwrev-43.5 sibling of entry 20. It has the same picker row 44 and
        ' ModelInfo 141, with FamilyType 12.
        RadioList(67).DefNamePref = "RQX-417DMR-HD".ToCharArray()
        RadioList(67).Name = "RQX-417DMR-HD".ToCharArray()
        RadioList(67).fwrev = 43.5
        RadioList(67).DropDownPos = 44
        RadioList(67).ID_Num = 67
        RadioList(67).RadioType = 43
        RadioList(67).ModelInfo = 141
        RadioList(67).Band = 0
        RadioList(67).MaxChan = 1
        RadioList(67).ProcType = 5 '1,2,3,4,5,6
        RadioList(67).Compand = 0  '0 = No, 1 = Yes 
        RadioList(67).MemMapId = 47
        RadioList(67).FamilyType = 12 '5    '1,2,4,5
        RadioList(67).PWR_adj = 0
        RadioList(67).NFreqTable = 114
        RadioList(67).EepromBytes = 1024
        RadioList(67).Base = False
        RadioList(67).DTMF_Enc = True
        RadioList(67).SelCall_Enc = True
        RadioList(67).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(67).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(67).CallBox = True
        RadioList(67).ScanChan = False
        RadioList(67).Zfixed = False
        RadioList(67).ListenInEnab = True
        RadioList(67).Messages = True
        RadioList(67).NXDN = False
        RadioList(67).DMR = True
        RadioList(67).SevenSerEn = True
        RadioList(67).WidebandEn = False

        ' Entry 19 is the Canada counterpart of entry 18, on picker row 23. ModelInfo 79 is 15
        ' plus 64, with NFreqTable 2 and WidebandEn True.
        RadioList(19).DefNamePref = "RQX-427-XT-CANADA".ToCharArray()
        RadioList(19).Name = "RQX-427-XT-CANADA".ToCharArray()
        RadioList(19).fwrev = 38.01
        RadioList(19).DropDownPos = 23
        RadioList(19).ID_Num = 19
        RadioList(19).RadioType = EE_TX_QC1
        RadioList(19).ModelInfo = 79
        RadioList(19).Band = 0
        RadioList(19).MaxChan = 1
        RadioList(19).ProcType = 5 '1,2,3,4,5,6
        RadioList(19).Compand = 1  '0 = No, 1 = Yes
        RadioList(19).MemMapId = 45
        RadioList(19).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(19).PWR_adj = 0
        RadioList(19).NFreqTable = 2
        RadioList(19).EepromBytes = 1024
        RadioList(19).Base = False
        RadioList(19).DTMF_Enc = True
        RadioList(19).SelCall_Enc = True
        RadioList(19).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(19).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(19).CallBox = True
        RadioList(19).ScanChan = False
        RadioList(19).Zfixed = False
        RadioList(19).ListenInEnab = True
        RadioList(19).Messages = True
        RadioList(19).NXDN = False
        RadioList(19).DMR = False
        RadioList(19).SevenSerEn = True
        RadioList(19).WidebandEn = True

        ' Entry 59 is the firmware-54 partner of entry 19 on picker row 23. It keeps ModelInfo 79
        ' and the Canada settings.
        RadioList(59).DefNamePref = "RQX-427-XT-CANADA".ToCharArray()
        RadioList(59).Name = "RQX-427-XT-CANADA".ToCharArray()
        RadioList(59).fwrev = 54.01
        RadioList(59).DropDownPos = 23
        RadioList(59).ID_Num = 59
        RadioList(59).RadioType = 54
        RadioList(59).ModelInfo = 79
        RadioList(59).Band = 0
        RadioList(59).MaxChan = 1
        RadioList(59).ProcType = 6 '1,2,3,4,5,6
        RadioList(59).Compand = 1  '0 = No, 1 = Yes
        RadioList(59).MemMapId = 45
        RadioList(59).FamilyType = 54 '5  '1,2,4,5
        RadioList(59).PWR_adj = 0
        RadioList(59).NFreqTable = 2
        RadioList(59).EepromBytes = 1024
        RadioList(59).Base = False
        RadioList(59).DTMF_Enc = True
        RadioList(59).SelCall_Enc = True
        RadioList(59).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(59).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(59).CallBox = True
        RadioList(59).ScanChan = False
        RadioList(59).Zfixed = False
        RadioList(59).ListenInEnab = True
        RadioList(59).Messages = True
        RadioList(59).NXDN = False
        RadioList(59).DMR = False
        RadioList(59).SevenSerEn = True
        RadioList(59).WidebandEn = True

        ' Entry 64 is a UHF HD Canada record that exists only with fwrev 54.02, on picker row 24.
        ' Its ModelInfo comes from the constant RQX427CAHD_MODEL.
        RadioList(64).DefNamePref = "RQX-427-HD-CANADA".ToCharArray()
        RadioList(64).Name = "RQX-427-HD-CANADA".ToCharArray()
        RadioList(64).fwrev = 54.02
        RadioList(64).DropDownPos = 24
        RadioList(64).ID_Num = 64
        RadioList(64).RadioType = 54
        RadioList(64).ModelInfo = RQX427CAHD_MODEL
        RadioList(64).Band = 0
        RadioList(64).MaxChan = 1
        RadioList(64).ProcType = 6 '1,2,3,4,5,6
        RadioList(64).Compand = 1  '0 = No, 1 = Yes
        RadioList(64).MemMapId = 45
        RadioList(64).FamilyType = EE_TX_QC1 '5  '1,2,4,5
        RadioList(64).PWR_adj = 0
        RadioList(64).NFreqTable = 2
        RadioList(64).EepromBytes = 1024
        RadioList(64).Base = False
        RadioList(64).DTMF_Enc = True
        RadioList(64).SelCall_Enc = True
        RadioList(64).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(64).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(64).CallBox = True
        RadioList(64).ScanChan = False
        RadioList(64).Zfixed = False
        RadioList(64).ListenInEnab = True
        RadioList(64).Messages = True
        RadioList(64).NXDN = False
        RadioList(64).DMR = False
        RadioList(64).SevenSerEn = True
        RadioList(64).WidebandEn = True

        ' This UHF NXDN Canada record sits at the slot named RQX127MHD_MODEL, the constant that is
        ' also entry 62's ModelInfo and entry 23's picker row. It points at picker row 34, and its
        ' ModelInfo 199 matches the DMR records 37 and 74.
        RadioList(RQX127MHD_MODEL).DefNamePref = "RQX-417NX-XT-CANADA".ToCharArray()
        RadioList(RQX127MHD_MODEL).Name = "RQX-417NX-XT-CANADA".ToCharArray()
        RadioList(RQX127MHD_MODEL).fwrev = 41.01
        RadioList(RQX127MHD_MODEL).DropDownPos = 34
        RadioList(RQX127MHD_MODEL).ID_Num = RQX127MHD_MODEL
        RadioList(RQX127MHD_MODEL).RadioType = 41
        RadioList(RQX127MHD_MODEL).ModelInfo = 199
        RadioList(RQX127MHD_MODEL).Band = 0
        RadioList(RQX127MHD_MODEL).MaxChan = 1
        RadioList(RQX127MHD_MODEL).ProcType = 5 '1,2,3,4,5,6
        RadioList(RQX127MHD_MODEL).Compand = 1  '0 = No, 1 = Yes 
        RadioList(RQX127MHD_MODEL).MemMapId = 46
        RadioList(RQX127MHD_MODEL).FamilyType = 41 '5    '1,2,4,5
        RadioList(RQX127MHD_MODEL).PWR_adj = 0
        RadioList(RQX127MHD_MODEL).NFreqTable = 2
        RadioList(RQX127MHD_MODEL).EepromBytes = 1024
        RadioList(RQX127MHD_MODEL).Base = False
        RadioList(RQX127MHD_MODEL).DTMF_Enc = True
        RadioList(RQX127MHD_MODEL).SelCall_Enc = True
        RadioList(RQX127MHD_MODEL).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(RQX127MHD_MODEL).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(RQX127MHD_MODEL).CallBox = True
        RadioList(RQX127MHD_MODEL).ScanChan = False
        RadioList(RQX127MHD_MODEL).Zfixed = False
        RadioList(RQX127MHD_MODEL).ListenInEnab = True
        RadioList(RQX127MHD_MODEL).Messages = True
        RadioList(RQX127MHD_MODEL).NXDN = True
        RadioList(RQX127MHD_MODEL).DMR = False
        RadioList(RQX127MHD_MODEL).SevenSerEn = True
        RadioList(RQX127MHD_MODEL).WidebandEn = True

        ' Entry 66 is the UHF NXDN HD Canada record on picker row 35, the last row before the DMR
        ' banner. ModelInfo 205 is entry 65's 141 plus 64.
        RadioList(66).DefNamePref = "RQX-417NX-HD-CANADA".ToCharArray()
        RadioList(66).Name = "RQX-417NX-HD-CANADA".ToCharArray()
        RadioList(66).fwrev = 41.01
        RadioList(66).DropDownPos = 35
        RadioList(66).ID_Num = 66
        RadioList(66).RadioType = 41
        RadioList(66).ModelInfo = 205
        RadioList(66).Band = 0
        RadioList(66).MaxChan = 1
        RadioList(66).ProcType = 5 '1,2,3,4,5,6
        RadioList(66).Compand = 1  '0 = No, 1 = Yes 
        RadioList(66).MemMapId = 46
        RadioList(66).FamilyType = 41 '5    '1,2,4,5
        RadioList(66).PWR_adj = 0
        RadioList(66).NFreqTable = 2
        RadioList(66).EepromBytes = 1024
        RadioList(66).Base = False
        RadioList(66).DTMF_Enc = True
        RadioList(66).SelCall_Enc = True
        RadioList(66).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(66).TwoTone_Dec = True  '0=No 1=Yes
        RadioList(66).CallBox = True
        RadioList(66).ScanChan = False
        RadioList(66).Zfixed = False
        RadioList(66).ListenInEnab = True
        RadioList(66).Messages = True
        RadioList(66).NXDN = True
        RadioList(66).DMR = False
        RadioList(66).SevenSerEn = True
        RadioList(66).WidebandEn = True

        ' Entry 74 is the fwrev-43.5 sibling of entry 37. It has the same picker row 45 and
        ' ModelInfo 199, with FamilyType 12.
        RadioList(74).DefNamePref = "RQX-417DMR-XT-CANADA".ToCharArray()
        RadioList(74).Name = "RQX-417DMR-XT-CANADA".ToCharArray()
        RadioList(74).fwrev = 43.5
        RadioList(74).DropDownPos = 45
        RadioList(74).ID_Num = 74
        RadioList(74).RadioType = 43
        RadioList(74).ModelInfo = 199
        RadioList(74).Band = 0
        RadioList(74).MaxChan = 1
        RadioList(74).ProcType = 5 '1,2,3,4,5,6
        RadioList(74).Compand = 0  '0 = No, 1 = Yes 
        RadioList(74).MemMapId = 47
        RadioList(74).FamilyType = 12 '5    '1,2,4,5
        RadioList(74).PWR_adj = 0
        RadioList(74).NFreqTable = 2
        RadioList(74).EepromBytes = 1024
        RadioList(74).Base = False
        RadioList(74).DTMF_Enc = True
        RadioList(74).SelCall_Enc = True
        RadioList(74).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(74).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(74).CallBox = True
        RadioList(74).ScanChan = False
        RadioList(74).Zfixed = False
        RadioList(74).ListenInEnab = True
        RadioList(74).Messages = True
        RadioList(74).NXDN = False
        RadioList(74).DMR = True
        RadioList(74).SevenSerEn = True
        RadioList(74).WidebandEn = True

        ' Entry 68 is the fwrev-43.5 sibling of entry 29 on picker row 46 and is the last record
        ' written. The routine then ends without setting a SelectedIndex on cmbType. After the
        ' earlier Clear, no row is chosen until the caller chooses one.
        RadioList(68).DefNamePref = "RQX-417DMR-HD-CANADA".ToCharArray()
        RadioList(68).Name = "RQX-417DMR-HD-CANADA".ToCharArray()
        RadioList(68).fwrev = 43.5
        RadioList(68).DropDownPos = 46
        RadioList(68).ID_Num = 68
        RadioList(68).RadioType = 43
        RadioList(68).ModelInfo = 205
        RadioList(68).Band = 0
        RadioList(68).MaxChan = 1
        RadioList(68).ProcType = 5 '1,2,3,4,5,6
        RadioList(68).Compand = 0  '0 = No, 1 = Yes 
        RadioList(68).MemMapId = 47
        RadioList(68).FamilyType = 12 '5    '1,2,4,5
        RadioList(68).PWR_adj = 0
        RadioList(68).NFreqTable = 2
        RadioList(68).EepromBytes = 1024
        RadioList(68).Base = False
        RadioList(68).DTMF_Enc = True
        RadioList(68).SelCall_Enc = True
        RadioList(68).TwoTone_Enc = False  '0=No 1=Yes
        RadioList(68).TwoTone_Dec = False  '0=No 1=Yes
        RadioList(68).CallBox = True
        RadioList(68).ScanChan = False
        RadioList(68).Zfixed = False
        RadioList(68).ListenInEnab = True
        RadioList(68).Messages = True
        RadioList(68).NXDN = False
        RadioList(68).DMR = True
        RadioList(68).SevenSerEn = True
        RadioList(68).WidebandEn = True

    End Sub

End Module
