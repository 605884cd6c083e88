''' <summary>
''' Holds one charger project's settings: file and project identity, the chosen series and model,
''' the Cc, Tc, Cv and Fv ranges with their settings, three timeout groups, and, for the PMBus
''' families, four SettingValueClass tables plus scale and format values. A numeric model code
''' passed to the constructor or to Initial picks one family initialiser. That initialiser sets
''' SeriesIndex, ModelIndex and the model's figures, then runs the family's common steps, which
''' derive SeriesName and ModelName from those indices and fill the shared defaults. GetSeriesName,
''' GetModelName and GetSeriesIndex translate between indices and display strings. The Is*Modified
''' functions compare two instances group by group, and IsModified combines them. Write and Read
''' copy every field between two instances, so one instance can serve as a snapshot of the other.
''' </summary>
Public Class ProjectDataClass
    'Project Name
    Public Property FileName As String
    Public Property FilePath As String
    Public Property ClientName As String
    Public Property ProjectName As String
    'Model Name
    Public Property SeriesIndex As Short
    ''' <summary>
    ''' 0 marks a family's offline mode, and 1, 2 and 3 mark the models that GetModelName names 12,
    ''' 24 and 48. The initialisers assign all four, except that the DBR and DBU families never use
    ''' 1.
    ''' </summary>
    Public Property ModelIndex As Short
    ''' <summary>
    ''' Derived from SeriesIndex only inside the initialisers. Write and Read copy it as a plain
    ''' string, so it can stop matching SeriesIndex if either is set on its own. IsModelModified
    ''' compares the two separately.
    ''' </summary>
    Public Property SeriesName As String
    Public Property ModelName As String
    '=====================================
    'Setting::CommandSet
    Public Property StageIndex As Short
    ''' <summary>
    ''' Every initialiser sets Address to 1. Address and CommunicationInterface are copied by Write
    ''' and Read, but no Is*Modified function compares them, so a change to only these two leaves
    ''' IsModified False.
    ''' </summary>
    Public Property Address As Short
    ''' <summary>
    ''' The ENC common steps set this to 0, and every RPB, RCB, DBR and DBU initialiser sets it to
    ''' 1.
    ''' </summary>
    Public Property CommunicationInterface As Short
    '--------------------------------
    Public Property currentMax As Short
    Public Property currentMin As Short
    Public Property voltageMax As Short
    Public Property voltageMin As Short
    '--------------------------------
    Public Property CcMax As Short
    Public Property CcMin As Short
    Public Property CcSetting As Short
    ''' <summary>
    ''' Public field created together with the object, so a new instance never holds Nothing here
    ''' unless a caller replaces it. Write and Read copy its members into the other object's table
    ''' rather than sharing the object. Only the RPB, RCB, DBR and DBU initialisers fill it.
    ''' </summary>
    Public CcPMBus As New SettingValueClass
    Public Property TcMax As Short
    Public Property TcMin As Short
    Public Property TcSetting As Short
    Public TcPMBus As New SettingValueClass
    Public Property CvMax As Short
    Public Property CvMin As Short
    Public Property CvSetting As Short
    ''' <summary>
    ''' The Cv and Fv tables use a different scale from CvMax and CvMin. Each PMBus initialiser
    ''' writes both sets of numbers by hand, so a change to one voltage figure must be repeated in
    ''' its table.
    ''' </summary>
    Public CvPMBus As New SettingValueClass
    Public Property FvMax As Short
    Public Property FvMin As Short
    Public Property FvSetting As Short
    Public FvPMBus As New SettingValueClass
    '--------------------------------
    Public Property CcTimeoutCheck As Boolean
    Public Property CcTimeoutMax As Integer
    Public Property CcTimeoutMin As Integer
    Public Property CcTimeoutSetting As Integer
    Public Property CvTimeoutCheck As Boolean
    Public Property CvTimeoutMax As Integer
    Public Property CvTimeoutMin As Integer
    Public Property CvTimeoutSetting As Integer
    Public Property FvTimeoutCheck As Boolean
    Public Property FvTimeoutMax As Integer
    Public Property FvTimeoutMin As Integer
    Public Property FvTimeoutSetting As Integer
    ''' <summary>
    ''' Every initialiser sets TemperatureCompensation to 1, CurveDefine to 0 and
    ''' CommunicationAddress to 0. IsSettingModified compares all three.
    ''' </summary>
    Public Property TemperatureCompensation As Short
    Public Property CurveDefine As Short
    Public Property CommunicationAddress As Integer
    '--------------------------------
    Public Property currentPMBusScale As UShort = &H4
    Public Property currentPMBusFormat As UShort = &HF000
    Public Property voltagePMBusScale As UShort = &H200



    ''' <summary>
    ''' Sets the default client and project names, then applies model code 10, the ENC-120 offline
    ''' mode.
    ''' </summary>
    Sub New()
        InitialProjectName()
        Initial(10)
    End Sub

    ''' <summary>
    ''' model is a code interpreted by Initial. An unknown code falls back to the ENC-120 offline
    ''' mode instead of raising an error.
    ''' </summary>
    Sub New(ByVal model As Short)
        InitialProjectName()
        Initial(model)
    End Sub

    ''' <summary>
    ''' Initial never assigns ClientName or ProjectName, so re-initialising to another model keeps
    ''' whatever names the object already holds. Only this routine resets them.
    ''' </summary>
    Public Sub InitialProjectName()
        Me.ClientName = "CONTOSO"
        Me.ProjectName = "Battery Charger"
    End Sub

    ''' <summary>
    ''' The tens digit chooses the family and the units digit the model: 0 offline, 1 for 12, 2 for
    ''' 24, 3 for 48. For example, 22 runs InitialENC18024, and 72 runs InitialRPB160024, which sets
    ''' SeriesIndex 5 exactly as code 52 does. The DBR and DBU families list no units digit 1, so 91
    ''' and 101 reach Case Else like any unlisted code. Members the chosen routine does not assign
    ''' keep their earlier values.
    ''' </summary>
    Public Sub Initial(ByVal model As Short)
        Select Case model
            Case 10 : Call InitialENC120OfflineMode() '用於Create時建立起始模式
            Case 11 : Call InitialENC12012()
            Case 12 : Call InitialENC12024()
            Case 13 : Call InitialENC12048()
            Case 20 : Call InitialENC180OfflineMode()
            Case 21 : Call InitialENC18012()
            Case 22 : Call InitialENC18024()
            Case 23 : Call InitialENC18048()
            Case 30 : Call InitialENC240OfflineMode()
            Case 31 : Call InitialENC24012()
            Case 32 : Call InitialENC24024()
            Case 33 : Call InitialENC24048()
            Case 40 : Call InitialENC360OfflineMode()
            Case 41 : Call InitialENC36012()
            Case 42 : Call InitialENC36024()
            Case 43 : Call InitialENC36048()
            ' Both codes in each pair run the same routine and store the same SeriesIndex, so the
            ' finished object cannot tell which of the two codes was used.
            Case 50, 70 : Call InitialRPB1600OfflineMode()
            Case 51, 71 : Call InitialRPB160012()
            Case 52, 72 : Call InitialRPB160024()
            Case 53, 73 : Call InitialRPB160048()
            Case 60, 80 : Call InitialRCB1600OfflineMode()
            Case 61, 81 : Call InitialRCB160012()
            Case 62, 82 : Call InitialRCB160024()
            Case 63, 83 : Call InitialRCB160048()
            Case 90, 110 : Call InitialDBR3200OfflineMode()
            Case 92, 112 : Call InitialDBR320024()
            Case 93, 113 : Call InitialDBR320048()
            Case 100, 120 : Call InitialDBU3200OfflineMode()
            Case 102, 122 : Call InitialDBU320024()
            Case 103, 123 : Call InitialDBU320048()
            ' Every unlisted code, including 0 and negative values, receives the ENC-120 offline
            ' figures.
            Case Else : Call InitialENC120OfflineMode()
        End Select
    End Sub

    ''' <summary>
    ''' Must run after SeriesIndex and ModelIndex are assigned, because it derives both names from
    ''' them; run earlier, it would name the previous model. It leaves the four PMBus tables and the
    ''' three scale fields alone, so an object re-initialised from a PMBus model to an ENC model
    ''' keeps the old table contents.
    ''' </summary>
    Private Sub InitialENCCommon()
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 0    'CC as AVR
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 60
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 60
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 60
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
    End Sub

    ''' <summary>
    ''' Uses the same ranges as the 12 model, but each setting starts at its range minimum
    ''' (CcSetting 240, CvSetting 90, FvSetting 90) instead of the 12 model's 800, 144 and 138.
    ''' </summary>
    Private Sub InitialENC120OfflineMode()
        Me.SeriesIndex = 1 : Me.ModelIndex = 0
        Me.currentMax = 800 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 800 : Me.CcMin = 240 : Me.CcSetting = 240
        Me.TcMax = 240 : Me.TcMin = 80 : Me.TcSetting = 80
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 90
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 90
        Call InitialENCCommon()
    End Sub

    ''' <summary>
    ''' Worked figures for the 12 model: CvSetting 144 is 96% of CvMax 150, FvSetting 138 is 92% and
    ''' CvMin 90 is 60%. TcMin 80 is one tenth of CcMax 800.
    ''' </summary>
    Private Sub InitialENC12012()
        Me.SeriesIndex = 1 : Me.ModelIndex = 1
        Me.currentMax = 800 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 800 : Me.CcMin = 240 : Me.CcSetting = 800
        Me.TcMax = 240 : Me.TcMin = 80 : Me.TcSetting = 80
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 144
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 138
        Call InitialENCCommon()
    End Sub

    ''' <summary>
    ''' The 24 model doubles the 12 model's voltages and halves its currents, for example CvSetting
    ''' 288 = 2 × 144 and CcMax 400 = 800 / 2.
    ''' </summary>
    Private Sub InitialENC12024()
        Me.SeriesIndex = 1 : Me.ModelIndex = 2
        Me.currentMax = 400 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 400 : Me.CcMin = 120 : Me.CcSetting = 400
        Me.TcMax = 120 : Me.TcMin = 40 : Me.TcSetting = 40
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Call InitialENCCommon()
    End Sub

    ''' <summary>
    ''' The 48 model takes four times the 12 model's voltages (576 = 4 × 144) and a quarter of its
    ''' currents (200 = 800 / 4).
    ''' </summary>
    Private Sub InitialENC12048()
        Me.SeriesIndex = 1 : Me.ModelIndex = 3
        Me.currentMax = 200 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 200 : Me.CcMin = 60 : Me.CcSetting = 200
        Me.TcMax = 60 : Me.TcMin = 20 : Me.TcSetting = 20
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Call InitialENCCommon()
    End Sub

    ''' <summary>
    ''' ENC-180 uses 1.5 times the ENC-120 currents (1200 = 1.5 × 800, TcMin 120 = 1.5 × 80) with
    ''' unchanged voltages.
    ''' </summary>
    Private Sub InitialENC180OfflineMode()
        Me.SeriesIndex = 2 : Me.ModelIndex = 0
        Me.currentMax = 1200 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 1200 : Me.CcMin = 360 : Me.CcSetting = 360
        Me.TcMax = 360 : Me.TcMin = 120 : Me.TcSetting = 120
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 90
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 90
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC18012()
        Me.SeriesIndex = 2 : Me.ModelIndex = 1
        Me.currentMax = 1200 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 1200 : Me.CcMin = 360 : Me.CcSetting = 1200
        Me.TcMax = 360 : Me.TcMin = 120 : Me.TcSetting = 120
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 144
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 138
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC18024()
        Me.SeriesIndex = 2 : Me.ModelIndex = 2
        Me.currentMax = 600 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 600 : Me.CcMin = 180 : Me.CcSetting = 600
        Me.TcMax = 180 : Me.TcMin = 60 : Me.TcSetting = 60
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC18048()
        Me.SeriesIndex = 2 : Me.ModelIndex = 3
        Me.currentMax = 300 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 300 : Me.CcMin = 90 : Me.CcSetting = 300
        Me.TcMax = 90 : Me.TcMin = 30 : Me.TcSetting = 30
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Call InitialENCCommon()
    End Sub

    ''' <summary>
    ''' ENC-240 doubles the ENC-120 currents (1600 = 2 × 800) and keeps the same voltages and
    ''' percentages.
    ''' </summary>
    Private Sub InitialENC240OfflineMode()
        Me.SeriesIndex = 3 : Me.ModelIndex = 0
        Me.currentMax = 1600 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 1600 : Me.CcMin = 480 : Me.CcSetting = 480
        Me.TcMax = 480 : Me.TcMin = 160 : Me.TcSetting = 160
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 90
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 90
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC24012()
        Me.SeriesIndex = 3 : Me.ModelIndex = 1
        Me.currentMax = 1600 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 1600 : Me.CcMin = 480 : Me.CcSetting = 1600
        Me.TcMax = 480 : Me.TcMin = 160 : Me.TcSetting = 160
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 144
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 138
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC24024()
        Me.SeriesIndex = 3 : Me.ModelIndex = 2
        Me.currentMax = 800 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 800 : Me.CcMin = 240 : Me.CcSetting = 800
        Me.TcMax = 240 : Me.TcMin = 80 : Me.TcSetting = 80
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC24048()
        Me.SeriesIndex = 3 : Me.ModelIndex = 3
        Me.currentMax = 400 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 400 : Me.CcMin = 120 : Me.CcSetting = 400
        Me.TcMax = 120 : Me.TcMin = 40 : Me.TcSetting = 40
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Call InitialENCCommon()
    End Sub

    ''' <summary>
    ''' ENC-360 triples the ENC-120 currents (2400 = 3 × 800; the 48 model's 600 = 3 × 200).
    ''' </summary>
    Private Sub InitialENC360OfflineMode()
        Me.SeriesIndex = 4 : Me.ModelIndex = 0
        Me.currentMax = 2400 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 2400 : Me.CcMin = 720 : Me.CcSetting = 720
        Me.TcMax = 720 : Me.TcMin = 240 : Me.TcSetting = 240
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 90
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 90
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC36012()
        Me.SeriesIndex = 4 : Me.ModelIndex = 1
        Me.currentMax = 2400 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 2400 : Me.CcMin = 720 : Me.CcSetting = 2400
        Me.TcMax = 720 : Me.TcMin = 240 : Me.TcSetting = 240
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 144
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 138
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC36024()
        Me.SeriesIndex = 4 : Me.ModelIndex = 2
        Me.currentMax = 1200 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 1200 : Me.CcMin = 360 : Me.CcSetting = 1200
        Me.TcMax = 360 : Me.TcMin = 120 : Me.TcSetting = 120
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Call InitialENCCommon()
    End Sub

    Private Sub InitialENC36048()
        Me.SeriesIndex = 4 : Me.ModelIndex = 3
        Me.currentMax = 600 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 600 : Me.CcMin = 180 : Me.CcSetting = 600
        Me.TcMax = 180 : Me.TcMin = 60 : Me.TcSetting = 60
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Call InitialENCCommon()
    End Sub

    ''' <summary>
    ''' Has the same shape as InitialENCCommon, but selects interface 1, sets every timeout setting
    ''' to 600 and rewrites the three scale fields. Like the ENC routine, it must run after
    ''' SeriesIndex and ModelIndex are assigned.
    ''' </summary>
    Private Sub InitialRPBCommon()
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 600
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 600
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 600
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' Does not call InitialRPBCommon. The same steps are written out below and differ only in
    ''' timeout settings of 60 instead of 600, so an edit to InitialRPBCommon has to be repeated
    ''' here. Its four tables are identical to the 12 model's.
    ''' </summary>
    Private Sub InitialRPB1600OfflineMode()
        Me.SeriesIndex = 5 : Me.ModelIndex = 0
        Me.currentMax = 10000 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        ' Offline settings start at each minimum: CcSetting 2000 and TcSetting 500, rather than
        ' the 12 model's 10000 and 1000.
        Me.CcMax = 10000 : Me.CcMin = 2000 : Me.CcSetting = 2000
        Me.TcMax = 3000 : Me.TcMin = 500 : Me.TcSetting = 500
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 90
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 90
        ' The Cc and Tc tables hold the Cc and Tc figures divided by 25: 10000 / 25 = 400, 2000 /
        ' 25 = 80, 3000 / 25 = 120 and 500 / 25 = 20. TcPMBus.DefaultValue 40 equals the 12
        ' model's TcSetting 1000 / 25, not this routine's 500 / 25.
        Me.CcPMBus.Max = 400 : Me.CcPMBus.Min = 80 : Me.CcPMBus.DefaultValue = 400 : Me.CcPMBus.SpecValue = 400
        Me.TcPMBus.Max = 120 : Me.TcPMBus.Min = 20 : Me.TcPMBus.DefaultValue = 40 : Me.TcPMBus.SpecValue = 40
        ' These voltage tables are the Cv/Fv figures times 51.2: 150 → 7680 and 90 → 4608. For
        ' 144, 144 × 51.2 = 7372.8, so SpecValue is 7372 (rounded down) and DefaultValue is 7373
        ' (rounded up). For 138 the result is 7065.6, giving 7065 and 7066.
        Me.CvPMBus.Max = 7680 : Me.CvPMBus.Min = 4608 : Me.CvPMBus.DefaultValue = 7373 : Me.CvPMBus.SpecValue = 7372
        Me.FvPMBus.Max = 7680 : Me.FvPMBus.Min = 4608 : Me.FvPMBus.DefaultValue = 7066 : Me.FvPMBus.SpecValue = 7065
        '-------------------------------
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------        
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 60
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 60
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 60
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' RPB 12 model: TcSetting 1000 is 10% of CcMax 10000, TcMax 3000 is 30% and TcMin 500 is 5%.
    ''' </summary>
    Private Sub InitialRPB160012()
        Me.SeriesIndex = 5 : Me.ModelIndex = 1
        Me.currentMax = 10000 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 10000 : Me.CcMin = 2000 : Me.CcSetting = 10000
        Me.TcMax = 3000 : Me.TcMin = 500 : Me.TcSetting = 1000
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 144
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 138
        Me.CcPMBus.Max = 400 : Me.CcPMBus.Min = 80 : Me.CcPMBus.DefaultValue = 400 : Me.CcPMBus.SpecValue = 400
        Me.TcPMBus.Max = 120 : Me.TcPMBus.Min = 20 : Me.TcPMBus.DefaultValue = 40 : Me.TcPMBus.SpecValue = 40
        Me.CvPMBus.Max = 7680 : Me.CvPMBus.Min = 4608 : Me.CvPMBus.DefaultValue = 7373 : Me.CvPMBus.SpecValue = 7372
        Me.FvPMBus.Max = 7680 : Me.FvPMBus.Min = 4608 : Me.FvPMBus.DefaultValue = 7066 : Me.FvPMBus.SpecValue = 7065
        Call InitialRPBCommon()
    End Sub

    ''' <summary>
    ''' 24 model tables: 5500 / 25 = 220, 1100 / 25 = 44, 1650 / 25 = 66, 275 / 25 = 11 and 550 / 25
    ''' = 22. For Cv, 300 × 51.2 = 15360, 180 × 51.2 = 9216 and 288 × 51.2 = 14745.6, stored as spec
    ''' 14745 and default 14746.
    ''' </summary>
    Private Sub InitialRPB160024()
        Me.SeriesIndex = 5 : Me.ModelIndex = 2
        Me.currentMax = 5500 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 5500 : Me.CcMin = 1100 : Me.CcSetting = 5500
        Me.TcMax = 1650 : Me.TcMin = 275 : Me.TcSetting = 550
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Me.CcPMBus.Max = 220 : Me.CcPMBus.Min = 44 : Me.CcPMBus.DefaultValue = 220 : Me.CcPMBus.SpecValue = 220
        Me.TcPMBus.Max = 66 : Me.TcPMBus.Min = 11 : Me.TcPMBus.DefaultValue = 22 : Me.TcPMBus.SpecValue = 22
        Me.CvPMBus.Max = 15360 : Me.CvPMBus.Min = 9216 : Me.CvPMBus.DefaultValue = 14746 : Me.CvPMBus.SpecValue = 14745
        Me.FvPMBus.Max = 15360 : Me.FvPMBus.Min = 9216 : Me.FvPMBus.DefaultValue = 14132 : Me.FvPMBus.SpecValue = 14131
        Call InitialRPBCommon()
    End Sub

    ''' <summary>
    ''' 48 model: Cc 2750 / 25 = 110. Cv 576 × 51.2 = 29491.2 gives spec 29491 and default 29492,
    ''' and Fv 552 × 51.2 = 28262.4 gives 28262 and 28263. The ranges 600 × 51.2 = 30720 and 360 ×
    ''' 51.2 = 18432 follow the same factor.
    ''' </summary>
    Private Sub InitialRPB160048()
        Me.SeriesIndex = 5 : Me.ModelIndex = 3
        Me.currentMax = 2750 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 2750 : Me.CcMin = 550 : Me.CcSetting = 2750
        Me.TcMax = 825 : Me.TcMin = 150 : Me.TcSetting = 275
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Me.CcPMBus.Max = 110 : Me.CcPMBus.Min = 22 : Me.CcPMBus.DefaultValue = 110 : Me.CcPMBus.SpecValue = 110
        Me.TcPMBus.Max = 33 : Me.TcPMBus.Min = 5 : Me.TcPMBus.DefaultValue = 11 : Me.TcPMBus.SpecValue = 11
        Me.CvPMBus.Max = 30720 : Me.CvPMBus.Min = 18432 : Me.CvPMBus.DefaultValue = 29492 : Me.CvPMBus.SpecValue = 29491
        Me.FvPMBus.Max = 30720 : Me.FvPMBus.Min = 18432 : Me.FvPMBus.DefaultValue = 28263 : Me.FvPMBus.SpecValue = 28262
        Call InitialRPBCommon()
    End Sub

    ''' <summary>
    ''' Matches InitialRPBCommon field for field. The two are separate routines, so an edit to one
    ''' does not reach the other.
    ''' </summary>
    Private Sub InitialRCBCommon()
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 600
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 600
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 600
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' Uses the same figures as InitialRPB1600OfflineMode except SeriesIndex 6. It also writes out
    ''' InitialRCBCommon's steps with timeouts of 60 instead of calling it.
    ''' </summary>
    Private Sub InitialRCB1600OfflineMode()
        Me.SeriesIndex = 6 : Me.ModelIndex = 0
        Me.currentMax = 10000 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 10000 : Me.CcMin = 2000 : Me.CcSetting = 2000
        Me.TcMax = 3000 : Me.TcMin = 500 : Me.TcSetting = 500
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 90
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 90
        Me.CcPMBus.Max = 400 : Me.CcPMBus.Min = 80 : Me.CcPMBus.DefaultValue = 400 : Me.CcPMBus.SpecValue = 400
        Me.TcPMBus.Max = 120 : Me.TcPMBus.Min = 20 : Me.TcPMBus.DefaultValue = 40 : Me.TcPMBus.SpecValue = 40
        Me.CvPMBus.Max = 7680 : Me.CvPMBus.Min = 4608 : Me.CvPMBus.DefaultValue = 7373 : Me.CvPMBus.SpecValue = 7372
        Me.FvPMBus.Max = 7680 : Me.FvPMBus.Min = 4608 : Me.FvPMBus.DefaultValue = 7066 : Me.FvPMBus.SpecValue = 7065
        '-------------------------------
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------        
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 60
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 60
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 60
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' Uses the same figures and tables as InitialRPB160012; only SeriesIndex 6 and the common
    ''' routine it calls differ.
    ''' </summary>
    Private Sub InitialRCB160012()
        Me.SeriesIndex = 6 : Me.ModelIndex = 1
        Me.currentMax = 10000 : Me.currentMin = 0
        Me.voltageMax = 150 : Me.voltageMin = 0
        Me.CcMax = 10000 : Me.CcMin = 2000 : Me.CcSetting = 10000
        Me.TcMax = 3000 : Me.TcMin = 500 : Me.TcSetting = 1000
        Me.CvMax = 150 : Me.CvMin = 90 : Me.CvSetting = 144
        Me.FvMax = 150 : Me.FvMin = 90 : Me.FvSetting = 138
        Me.CcPMBus.Max = 400 : Me.CcPMBus.Min = 80 : Me.CcPMBus.DefaultValue = 400 : Me.CcPMBus.SpecValue = 400
        Me.TcPMBus.Max = 120 : Me.TcPMBus.Min = 20 : Me.TcPMBus.DefaultValue = 40 : Me.TcPMBus.SpecValue = 40
        Me.CvPMBus.Max = 7680 : Me.CvPMBus.Min = 4608 : Me.CvPMBus.DefaultValue = 7373 : Me.CvPMBus.SpecValue = 7372
        Me.FvPMBus.Max = 7680 : Me.FvPMBus.Min = 4608 : Me.FvPMBus.DefaultValue = 7066 : Me.FvPMBus.SpecValue = 7065
        Call InitialRCBCommon()
    End Sub

    ''' <summary>
    ''' Uses the same figures and tables as InitialRPB160024, apart from SeriesIndex 6.
    ''' </summary>
    Private Sub InitialRCB160024()
        Me.SeriesIndex = 6 : Me.ModelIndex = 2
        Me.currentMax = 5500 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 5500 : Me.CcMin = 1100 : Me.CcSetting = 5500
        Me.TcMax = 1650 : Me.TcMin = 275 : Me.TcSetting = 550
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Me.CcPMBus.Max = 220 : Me.CcPMBus.Min = 44 : Me.CcPMBus.DefaultValue = 220 : Me.CcPMBus.SpecValue = 220
        Me.TcPMBus.Max = 66 : Me.TcPMBus.Min = 11 : Me.TcPMBus.DefaultValue = 22 : Me.TcPMBus.SpecValue = 22
        Me.CvPMBus.Max = 15360 : Me.CvPMBus.Min = 9216 : Me.CvPMBus.DefaultValue = 14746 : Me.CvPMBus.SpecValue = 14745
        Me.FvPMBus.Max = 15360 : Me.FvPMBus.Min = 9216 : Me.FvPMBus.DefaultValue = 14132 : Me.FvPMBus.SpecValue = 14131
        Call InitialRCBCommon()
    End Sub

    ''' <summary>
    ''' Uses the same figures and tables as InitialRPB160048, apart from SeriesIndex 6.
    ''' </summary>
    Private Sub InitialRCB160048()
        Me.SeriesIndex = 6 : Me.ModelIndex = 3
        Me.currentMax = 2750 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 2750 : Me.CcMin = 550 : Me.CcSetting = 2750
        Me.TcMax = 825 : Me.TcMin = 150 : Me.TcSetting = 275
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Me.CcPMBus.Max = 110 : Me.CcPMBus.Min = 22 : Me.CcPMBus.DefaultValue = 110 : Me.CcPMBus.SpecValue = 110
        Me.TcPMBus.Max = 33 : Me.TcPMBus.Min = 5 : Me.TcPMBus.DefaultValue = 11 : Me.TcPMBus.SpecValue = 11
        Me.CvPMBus.Max = 30720 : Me.CvPMBus.Min = 18432 : Me.CvPMBus.DefaultValue = 29492 : Me.CvPMBus.SpecValue = 29491
        Me.FvPMBus.Max = 30720 : Me.FvPMBus.Min = 18432 : Me.FvPMBus.DefaultValue = 28263 : Me.FvPMBus.SpecValue = 28262
        Call InitialRCBCommon()
    End Sub

    ''' <summary>
    ''' Has the same content as the RPB and RCB common routines, including timeout settings of 600
    ''' and the three scale values.
    ''' </summary>
    Private Sub InitialDBRCommon()
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 600
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 600
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 600
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' The DBR offline ranges start from the 24-volt figures (CvMax 300, CvMin 180), and each
    ''' setting starts at its minimum (CcSetting 2200, CvSetting 180). Its tables equal the DBR 24
    ''' model's. Like the other PMBus offline routines, it writes out the common steps with timeouts
    ''' of 60.
    ''' </summary>
    Private Sub InitialDBR3200OfflineMode()
        Me.SeriesIndex = 9 : Me.ModelIndex = 0
        Me.currentMax = 11000 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 11000 : Me.CcMin = 2200 : Me.CcSetting = 2200
        Me.TcMax = 3300 : Me.TcMin = 550 : Me.TcSetting = 550
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 180
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 180
        ' 11000 / 25 = 440, 2200 / 25 = 88, 3300 / 25 = 132 and 550 / 25 = 22.
        ' TcPMBus.DefaultValue 44 is the 24 model's TcSetting 1100 / 25.
        Me.CcPMBus.Max = 440 : Me.CcPMBus.Min = 88 : Me.CcPMBus.DefaultValue = 440 : Me.CcPMBus.SpecValue = 440
        Me.TcPMBus.Max = 132 : Me.TcPMBus.Min = 22 : Me.TcPMBus.DefaultValue = 44 : Me.TcPMBus.SpecValue = 44
        Me.CvPMBus.Max = 15360 : Me.CvPMBus.Min = 9216 : Me.CvPMBus.DefaultValue = 14746 : Me.CvPMBus.SpecValue = 14745
        Me.FvPMBus.Max = 15360 : Me.FvPMBus.Min = 9216 : Me.FvPMBus.DefaultValue = 14132 : Me.FvPMBus.SpecValue = 14131
        '-------------------------------
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 60
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 60
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 60
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' Uses ModelIndex 2 with Cc 11000, twice the RPB 24 model's 5500. The Cv and Fv tables equal
    ''' the RPB 24 model's because the voltage figures are the same.
    ''' </summary>
    Private Sub InitialDBR320024()
        Me.SeriesIndex = 9 : Me.ModelIndex = 2
        Me.currentMax = 11000 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 11000 : Me.CcMin = 2200 : Me.CcSetting = 11000
        Me.TcMax = 3300 : Me.TcMin = 550 : Me.TcSetting = 1100
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Me.CcPMBus.Max = 440 : Me.CcPMBus.Min = 88 : Me.CcPMBus.DefaultValue = 440 : Me.CcPMBus.SpecValue = 440
        Me.TcPMBus.Max = 132 : Me.TcPMBus.Min = 22 : Me.TcPMBus.DefaultValue = 44 : Me.TcPMBus.SpecValue = 44
        Me.CvPMBus.Max = 15360 : Me.CvPMBus.Min = 9216 : Me.CvPMBus.DefaultValue = 14746 : Me.CvPMBus.SpecValue = 14745
        Me.FvPMBus.Max = 15360 : Me.FvPMBus.Min = 9216 : Me.FvPMBus.DefaultValue = 14132 : Me.FvPMBus.SpecValue = 14131
        Call InitialDBRCommon()
    End Sub

    ''' <summary>
    ''' 48 model: TcMin 300 gives TcPMBus.Min 12 (300 / 25), and CcMax 5500 / 25 gives 220.
    ''' </summary>
    Private Sub InitialDBR320048()
        Me.SeriesIndex = 9 : Me.ModelIndex = 3
        Me.currentMax = 5500 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 5500 : Me.CcMin = 1100 : Me.CcSetting = 5500
        Me.TcMax = 1650 : Me.TcMin = 300 : Me.TcSetting = 550
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Me.CcPMBus.Max = 220 : Me.CcPMBus.Min = 44 : Me.CcPMBus.DefaultValue = 220 : Me.CcPMBus.SpecValue = 220
        Me.TcPMBus.Max = 66 : Me.TcPMBus.Min = 12 : Me.TcPMBus.DefaultValue = 22 : Me.TcPMBus.SpecValue = 22
        Me.CvPMBus.Max = 30720 : Me.CvPMBus.Min = 18432 : Me.CvPMBus.DefaultValue = 29492 : Me.CvPMBus.SpecValue = 29491
        Me.FvPMBus.Max = 30720 : Me.FvPMBus.Min = 18432 : Me.FvPMBus.DefaultValue = 28263 : Me.FvPMBus.SpecValue = 28262
        Call InitialDBRCommon()
    End Sub

    ''' <summary>
    ''' Has the same content as InitialDBRCommon; an edit to one must be repeated in the other.
    ''' </summary>
    Private Sub InitialDBUCommon()
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 600
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 600
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 600
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' Uses the same figures as InitialDBR3200OfflineMode, with SeriesIndex 10.
    ''' </summary>
    Private Sub InitialDBU3200OfflineMode()
        Me.SeriesIndex = 10 : Me.ModelIndex = 0
        Me.currentMax = 11000 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 11000 : Me.CcMin = 2200 : Me.CcSetting = 2200
        Me.TcMax = 3300 : Me.TcMin = 550 : Me.TcSetting = 550
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 180
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 180
        Me.CcPMBus.Max = 440 : Me.CcPMBus.Min = 88 : Me.CcPMBus.DefaultValue = 440 : Me.CcPMBus.SpecValue = 440
        Me.TcPMBus.Max = 132 : Me.TcPMBus.Min = 22 : Me.TcPMBus.DefaultValue = 44 : Me.TcPMBus.SpecValue = 44
        Me.CvPMBus.Max = 15360 : Me.CvPMBus.Min = 9216 : Me.CvPMBus.DefaultValue = 14746 : Me.CvPMBus.SpecValue = 14745
        Me.FvPMBus.Max = 15360 : Me.FvPMBus.Min = 9216 : Me.FvPMBus.DefaultValue = 14132 : Me.FvPMBus.SpecValue = 14131
        '-------------------------------
        Me.SeriesName = GetSeriesName(Me.SeriesIndex)
        Me.ModelName = GetModelName(Me.ModelIndex)
        '-------------------------------        
        Me.StageIndex = 1
        Me.Address = 1
        Me.CommunicationInterface = 1   'CC as PMBUS
        '-------------------------------
        Me.CcTimeoutCheck = False
        Me.CcTimeoutMax = 6000
        Me.CcTimeoutMin = 60
        Me.CcTimeoutSetting = 60
        Me.CvTimeoutCheck = False
        Me.CvTimeoutMax = 6000
        Me.CvTimeoutMin = 60
        Me.CvTimeoutSetting = 60
        Me.FvTimeoutCheck = False
        Me.FvTimeoutMax = 6000
        Me.FvTimeoutMin = 60
        Me.FvTimeoutSetting = 60
        Me.TemperatureCompensation = 1
        Me.CurveDefine = 0
        Me.CommunicationAddress = 0
        '-------------------------------
        Me.currentPMBusScale = &H4
        Me.currentPMBusFormat = &HF000
        Me.voltagePMBusScale = &H200
    End Sub

    ''' <summary>
    ''' Uses the same figures and tables as InitialDBR320024, with SeriesIndex 10.
    ''' </summary>
    Private Sub InitialDBU320024()
        Me.SeriesIndex = 10 : Me.ModelIndex = 2
        Me.currentMax = 11000 : Me.currentMin = 0
        Me.voltageMax = 300 : Me.voltageMin = 0
        Me.CcMax = 11000 : Me.CcMin = 2200 : Me.CcSetting = 11000
        Me.TcMax = 3300 : Me.TcMin = 550 : Me.TcSetting = 1100
        Me.CvMax = 300 : Me.CvMin = 180 : Me.CvSetting = 288
        Me.FvMax = 300 : Me.FvMin = 180 : Me.FvSetting = 276
        Me.CcPMBus.Max = 440 : Me.CcPMBus.Min = 88 : Me.CcPMBus.DefaultValue = 440 : Me.CcPMBus.SpecValue = 440
        Me.TcPMBus.Max = 132 : Me.TcPMBus.Min = 22 : Me.TcPMBus.DefaultValue = 44 : Me.TcPMBus.SpecValue = 44
        Me.CvPMBus.Max = 15360 : Me.CvPMBus.Min = 9216 : Me.CvPMBus.DefaultValue = 14746 : Me.CvPMBus.SpecValue = 14745
        Me.FvPMBus.Max = 15360 : Me.FvPMBus.Min = 9216 : Me.FvPMBus.DefaultValue = 14132 : Me.FvPMBus.SpecValue = 14131
        Call InitialDBUCommon()
    End Sub

    ''' <summary>
    ''' Uses the same figures and tables as InitialDBR320048, with SeriesIndex 10.
    ''' </summary>
    Private Sub InitialDBU320048()
        Me.SeriesIndex = 10 : Me.ModelIndex = 3
        Me.currentMax = 5500 : Me.currentMin = 0
        Me.voltageMax = 600 : Me.voltageMin = 0
        Me.CcMax = 5500 : Me.CcMin = 1100 : Me.CcSetting = 5500
        Me.TcMax = 1650 : Me.TcMin = 300 : Me.TcSetting = 550
        Me.CvMax = 600 : Me.CvMin = 360 : Me.CvSetting = 576
        Me.FvMax = 600 : Me.FvMin = 360 : Me.FvSetting = 552
        Me.CcPMBus.Max = 220 : Me.CcPMBus.Min = 44 : Me.CcPMBus.DefaultValue = 220 : Me.CcPMBus.SpecValue = 220
        Me.TcPMBus.Max = 66 : Me.TcPMBus.Min = 12 : Me.TcPMBus.DefaultValue = 22 : Me.TcPMBus.SpecValue = 22
        Me.CvPMBus.Max = 30720 : Me.CvPMBus.Min = 18432 : Me.CvPMBus.DefaultValue = 29492 : Me.CvPMBus.SpecValue = 29491
        Me.FvPMBus.Max = 30720 : Me.FvPMBus.Min = 18432 : Me.FvPMBus.DefaultValue = 28263 : Me.FvPMBus.SpecValue = 28262
        Call InitialDBUCommon()
    End Sub

    ''' <summary>
    ''' Every name starts with a space, and GetSeriesIndex matches only that exact form. Indices 7,
    ''' 8, 11 and 12 name the same families as 5, 6, 9 and 10, so 7 → " RPB-1600" → 5 does not
    ''' return 7. Any other index, 0 included, reads as " ENC-120".
    ''' </summary>
    Public Function GetSeriesName(ByVal index As Short) As String
        Select Case index
            Case 1 : Return " ENC-120"
            Case 2 : Return " ENC-180"
            Case 3 : Return " ENC-240"
            Case 4 : Return " ENC-360"
            Case 5, 7 : Return " RPB-1600"
            Case 6, 8 : Return " RCB-1600"
            Case 9, 11 : Return " DBR-3200"
            Case 10, 12 : Return " DBU-3200"
            Case Else : Return " ENC-120"
        End Select
    End Function

    ''' <summary>
    ''' Index 0 (offline mode) and any index outside 0 to 3 both give an empty string, so the model
    ''' name alone cannot tell them apart.
    ''' </summary>
    Public Function GetModelName(ByVal index As Short) As String
        Select Case index
            Case 0 : Return ""
            Case 1 : Return "12"
            Case 2 : Return "24"
            Case 3 : Return "48"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Inverts GetSeriesName for indices 1 to 6, 9 and 10. Select Case matches whole strings, so a
    ''' name without the leading space, such as "ENC-120", returns 0. GetSeriesName(0) then gives "
    ''' ENC-120", which happens to be that family.
    ''' </summary>
    Public Function GetSeriesIndex(ByVal name As String) As Short
        Select Case name
            Case " ENC-120" : Return 1
            Case " ENC-180" : Return 2
            Case " ENC-240" : Return 3
            Case " ENC-360" : Return 4
            Case " RPB-1600" : Return 5
            Case " RCB-1600" : Return 6
            Case " DBR-3200" : Return 9
            Case " DBU-3200" : Return 10
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Declared without an As clause, so the Boolean comes back as Object. None of the comparison
    ''' functions reads Me's own fields, so any instance can compare two others, including itself
    ''' against a copy.
    ''' </summary>
    Public Function IsModified(current As ProjectDataClass, tempModel As ProjectDataClass)
        ' Or evaluates all eleven checks every time; each one only compares values, so the result
        ' equals a short-circuit form. Address, CommunicationInterface, the current and voltage
        ' ranges, the four PMBus tables and the three scale fields are outside every check, so a
        ' change confined to them yields False.
        If IsFileModified(current, tempModel) Or
            IsProjectNameModified(current, tempModel) Or
            IsModelModified(current, tempModel) Or
            IsSettingModified(current, tempModel) Or
            IsCCModified(current, tempModel) Or
            IsTCModified(current, tempModel) Or
            IsCVModified(current, tempModel) Or
            IsFVModified(current, tempModel) Or
            IsCCTimeoutModified(current, tempModel) Or
            IsCVTimeoutModified(current, tempModel) Or
            IsFVTimeoutModified(current, tempModel) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True when either the name or the path differs. Both are strings compared by value, so equal
    ''' text in separate string objects counts as unchanged.
    ''' </summary>
    Public Function IsFileModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.FileName <> tempModel.FileName Or
                current.FilePath <> tempModel.FilePath Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsProjectNameModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.ClientName <> tempModel.ClientName Or
                current.ProjectName <> tempModel.ProjectName Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Compares indices and names separately, so a SeriesName edited without its SeriesIndex still
    ''' counts as a change.
    ''' </summary>
    Public Function IsModelModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.SeriesIndex <> tempModel.SeriesIndex Or
            current.ModelIndex <> tempModel.ModelIndex Or
            current.SeriesName <> tempModel.SeriesName Or
            current.ModelName <> tempModel.ModelName Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Every initialiser assigns fixed values to all four members compared here, so two objects
    ''' initialised from different model codes always compare equal in this group.
    ''' </summary>
    Public Function IsSettingModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.TemperatureCompensation <> tempModel.TemperatureCompensation Or
            current.CurveDefine <> tempModel.CurveDefine Or
            current.CommunicationAddress <> tempModel.CommunicationAddress Or
            current.StageIndex <> tempModel.StageIndex Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Max and Min count as well as the setting, so switching to another model is detected here
    ''' even when CcSetting happens to match. For example, ENC-120 offline and ENC-180 offline
    ''' differ in CcMax (800 versus 1200).
    ''' </summary>
    Public Function IsCCModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.CcMax <> tempModel.CcMax Or
            current.CcMin <> tempModel.CcMin Or
            current.CcSetting <> tempModel.CcSetting Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsTCModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.TcMax <> tempModel.TcMax Or
            current.TcMin <> tempModel.TcMin Or
            current.TcSetting <> tempModel.TcSetting Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Compares only the Short figures; the CvPMBus table is not part of this check.
    ''' </summary>
    Public Function IsCVModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.CvMax <> tempModel.CvMax Or
            current.CvMin <> tempModel.CvMin Or
            current.CvSetting <> tempModel.CvSetting Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsFVModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.FvMax <> tempModel.FvMax Or
             current.FvMin <> tempModel.FvMin Or
            current.FvSetting <> tempModel.FvSetting Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The Boolean flag is compared with &lt;&gt; like the numbers, so toggling CcTimeoutCheck
    ''' alone is reported as a change.
    ''' </summary>
    Public Function IsCCTimeoutModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.CcTimeoutCheck <> tempModel.CcTimeoutCheck Or
            current.CcTimeoutMax <> tempModel.CcTimeoutMax Or
            current.CcTimeoutMin <> tempModel.CcTimeoutMin Or
            current.CcTimeoutSetting <> tempModel.CcTimeoutSetting Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsCVTimeoutModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.CvTimeoutCheck <> tempModel.CvTimeoutCheck Or
            current.CvTimeoutMax <> tempModel.CvTimeoutMax Or
            current.CvTimeoutMin <> tempModel.CvTimeoutMin Or
            current.CvTimeoutSetting <> tempModel.CvTimeoutSetting Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsFVTimeoutModified(current As ProjectDataClass, tempModel As ProjectDataClass) As Boolean
        If current.FvTimeoutCheck <> tempModel.FvTimeoutCheck Or
            current.FvTimeoutMax <> tempModel.FvTimeoutMax Or
            current.FvTimeoutMin <> tempModel.FvTimeoutMin Or
            current.FvTimeoutSetting <> tempModel.FvTimeoutSetting Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies from Me into target. The PMBus tables are copied field by field into target's own
    ''' table objects, so the two projects do not share a table afterwards. target and its four
    ''' tables must not be Nothing. A new field must be added here, in Read, and in IsModified if it
    ''' should count as a change.
    ''' </summary>
    Public Sub Write(target As ProjectDataClass)
        ' All assignments target auto-properties or members of the existing tables, so their order
        ' has no effect. The names are copied, not re-derived from the indices, so target keeps
        ' any mismatch that Me has.
        target.FileName = Me.FileName
        target.FilePath = Me.FilePath
        target.ClientName = Me.ClientName
        target.ProjectName = Me.ProjectName
        target.SeriesIndex = Me.SeriesIndex
        target.ModelIndex = Me.ModelIndex
        target.SeriesName = Me.SeriesName
        target.ModelName = Me.ModelName
        target.StageIndex = Me.StageIndex
        target.Address = Me.Address
        target.CommunicationInterface = Me.CommunicationInterface
        target.currentMax = Me.currentMax
        target.currentMin = Me.currentMin
        target.voltageMax = Me.voltageMax
        target.voltageMin = Me.voltageMin
        target.CcMax = Me.CcMax
        target.CcMin = Me.CcMin
        target.CcSetting = Me.CcSetting
        target.TcMax = Me.TcMax
        target.TcMin = Me.TcMin
        target.TcSetting = Me.TcSetting
        target.CvMax = Me.CvMax
        target.CvMin = Me.CvMin
        target.CvSetting = Me.CvSetting
        target.FvMax = Me.FvMax
        target.FvMin = Me.FvMin
        target.FvSetting = Me.FvSetting
        ' Each table member goes into target's existing table. If target and Me ever shared one
        ' table object, these lines would copy a value onto itself.
        target.CcPMBus.Max = Me.CcPMBus.Max
        target.CcPMBus.Min = Me.CcPMBus.Min
        target.CcPMBus.DefaultValue = Me.CcPMBus.DefaultValue
        target.CcPMBus.SpecValue = Me.CcPMBus.SpecValue
        target.TcPMBus.Max = Me.TcPMBus.Max
        target.TcPMBus.Min = Me.TcPMBus.Min
        target.TcPMBus.DefaultValue = Me.TcPMBus.DefaultValue
        target.TcPMBus.SpecValue = Me.TcPMBus.SpecValue
        target.CvPMBus.Max = Me.CvPMBus.Max
        target.CvPMBus.Min = Me.CvPMBus.Min
        target.CvPMBus.DefaultValue = Me.CvPMBus.DefaultValue
        target.CvPMBus.SpecValue = Me.CvPMBus.SpecValue
        target.FvPMBus.Max = Me.FvPMBus.Max
        target.FvPMBus.Min = Me.FvPMBus.Min
        target.FvPMBus.DefaultValue = Me.FvPMBus.DefaultValue
        target.FvPMBus.SpecValue = Me.FvPMBus.SpecValue
        target.CcTimeoutCheck = Me.CcTimeoutCheck
        target.CcTimeoutMax = Me.CcTimeoutMax
        target.CcTimeoutMin = Me.CcTimeoutMin
        target.CcTimeoutSetting = Me.CcTimeoutSetting
        target.CvTimeoutCheck = Me.CvTimeoutCheck
        target.CvTimeoutMax = Me.CvTimeoutMax
        target.CvTimeoutMin = Me.CvTimeoutMin
        target.CvTimeoutSetting = Me.CvTimeoutSetting
        target.FvTimeoutCheck = Me.FvTimeoutCheck
        target.FvTimeoutMax = Me.FvTimeoutMax
        target.FvTimeoutMin = Me.FvTimeoutMin
        target.FvTimeoutSetting = Me.FvTimeoutSetting
        target.TemperatureCompensation = Me.TemperatureCompensation
        target.CurveDefine = Me.CurveDefine
        target.CommunicationAddress = Me.CommunicationAddress
        ' The scale and format values are copied as well, though no Is*Modified function compares
        ' them.
        target.currentPMBusScale = Me.currentPMBusScale
        target.currentPMBusFormat = Me.currentPMBusFormat
        target.voltagePMBusScale = Me.voltagePMBusScale
    End Sub

    ''' <summary>
    ''' Reverse of Write: copies from source into Me. Its field list must stay in step with Write,
    ''' or a round trip will drop the missing fields. source and its four PMBus tables must not be
    ''' Nothing.
    ''' </summary>
    Public Sub Read(source As ProjectDataClass)
        ' FileName and FilePath are replaced too, so after Read the object refers to source's
        ' file.
        Me.FileName = source.FileName
        Me.FilePath = source.FilePath
        Me.ClientName = source.ClientName
        Me.ProjectName = source.ProjectName
        Me.SeriesIndex = source.SeriesIndex
        Me.ModelIndex = source.ModelIndex
        Me.SeriesName = source.SeriesName
        Me.ModelName = source.ModelName
        Me.StageIndex = source.StageIndex
        Me.Address = source.Address
        Me.CommunicationInterface = source.CommunicationInterface
        Me.currentMax = source.currentMax
        Me.currentMin = source.currentMin
        Me.voltageMax = source.voltageMax
        Me.voltageMin = source.voltageMin
        Me.CcMax = source.CcMax
        Me.CcMin = source.CcMin
        Me.CcSetting = source.CcSetting
        Me.TcMax = source.TcMax
        Me.TcMin = source.TcMin
        Me.TcSetting = source.TcSetting
        Me.CvMax = source.CvMax
        Me.CvMin = source.CvMin
        Me.CvSetting = source.CvSetting
        Me.FvMax = source.FvMax
        Me.FvMin = source.FvMin
        Me.FvSetting = source.FvSetting
        ' Copies into Me's existing tables rather than taking source's objects, so later edits to
        ' source's tables do not show up in Me.
        Me.CcPMBus.Max = source.CcPMBus.Max
        Me.CcPMBus.Min = source.CcPMBus.Min
        Me.CcPMBus.DefaultValue = source.CcPMBus.DefaultValue
        Me.CcPMBus.SpecValue = source.CcPMBus.SpecValue
        Me.TcPMBus.Max = source.TcPMBus.Max
        Me.TcPMBus.Min = source.TcPMBus.Min
        Me.TcPMBus.DefaultValue = source.TcPMBus.DefaultValue
        Me.TcPMBus.SpecValue = source.TcPMBus.SpecValue
        Me.CvPMBus.Max = source.CvPMBus.Max
        Me.CvPMBus.Min = source.CvPMBus.Min
        Me.CvPMBus.DefaultValue = source.CvPMBus.DefaultValue
        Me.CvPMBus.SpecValue = source.CvPMBus.SpecValue
        Me.FvPMBus.Max = source.FvPMBus.Max
        Me.FvPMBus.Min = source.FvPMBus.Min
        Me.FvPMBus.DefaultValue = source.FvPMBus.DefaultValue
        Me.FvPMBus.SpecValue = source.FvPMBus.SpecValue
        Me.CcTimeoutCheck = source.CcTimeoutCheck
        Me.CcTimeoutMax = source.CcTimeoutMax
        Me.CcTimeoutMin = source.CcTimeoutMin
        Me.CcTimeoutSetting = source.CcTimeoutSetting
        Me.CvTimeoutCheck = source.CvTimeoutCheck
        Me.CvTimeoutMax = source.CvTimeoutMax
        Me.CvTimeoutMin = source.CvTimeoutMin
        Me.CvTimeoutSetting = source.CvTimeoutSetting
        Me.FvTimeoutCheck = source.FvTimeoutCheck
        Me.FvTimeoutMax = source.FvTimeoutMax
        Me.FvTimeoutMin = source.FvTimeoutMin
        Me.FvTimeoutSetting = source.FvTimeoutSetting
        Me.TemperatureCompensation = source.TemperatureCompensation
        Me.CurveDefine = source.CurveDefine
        Me.CommunicationAddress = source.CommunicationAddress
        ' These three values are copied last. They are reset only by the PMBus initialisers, so an
        ' ENC object that reads them keeps them until the next Read or PMBus initialisation.
        Me.currentPMBusScale = source.currentPMBusScale
        Me.currentPMBusFormat = source.currentPMBusFormat
        Me.voltagePMBusScale = source.voltagePMBusScale
    End Sub
End Class
