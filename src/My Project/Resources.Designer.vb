Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Matrix_Mill_3._0.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property A1_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A1_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A1_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A1_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A1_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A1_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A2_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A2_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A2_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A2_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A2_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A2_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A3_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A3_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A3_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A3_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A3_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A3_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ActionCONFIRM() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionCONFIRM"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ActionESTOP() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionESTOP"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ActionLOAD() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionLOAD"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ActionMOVE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionMOVE"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ActionSET() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionSET"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ActionSTART() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionSTART"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_A() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_A"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_A_ON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_A_ON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_X() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_X"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_X_ON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_X_ON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_Y() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_Y"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_Y_ON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_Y_ON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_Z() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_Z"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property AxisControls_Z_ON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AxisControls_Z_ON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B1_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B1_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B1_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B1_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B1_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B1_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B2_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B2_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B2_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B2_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B2_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B2_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B3_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B3_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B3_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B3_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property B3_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B3_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Cancel_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Cancel_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Cancel_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsAWAY() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsAWAY"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsAWAY_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsAWAY_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsAWAY_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsAWAY_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsAWAY_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsAWAY_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCLOCKWISE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCLOCKWISE"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCLOCKWISE_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCLOCKWISE_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCLOCKWISE_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCLOCKWISE_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCLOCKWISE_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCLOCKWISE_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCOUNTERCW() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCOUNTERCW"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCOUNTERCW_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCOUNTERCW_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCOUNTERCW_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCOUNTERCW_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsCOUNTERCW_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsCOUNTERCW_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsDOWN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsDOWN"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsDOWN_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsDOWN_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsDOWN_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsDOWN_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsDOWN_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsDOWN_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsLEFT() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsLEFT"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsLEFT_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsLEFT_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsLEFT_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsLEFT_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsLEFT_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsLEFT_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsRIGHT() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsRIGHT"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsRIGHT_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsRIGHT_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsRIGHT_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsRIGHT_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsRIGHT_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsRIGHT_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsTOWARD() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsTOWARD"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsTOWARD_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsTOWARD_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsTOWARD_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsTOWARD_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsTOWARD_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsTOWARD_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsUP() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsUP"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsUP_JOG_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsUP_JOG_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsUP_JOG_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsUP_JOG_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ControlsUP_JOG_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ControlsUP_JOG_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property CoolantOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CoolantOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property CoolantON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CoolantON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Go1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Go1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Go2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Go2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Go3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Go3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HLengthOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HLengthOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HSet1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HSet1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HSet2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HSet2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HSet3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HSet3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HShow1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HShow1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HShow2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HShow2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HShow3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HShow3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HSpindleOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HSpindleOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property HSpindleON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HSpindleON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsBack1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsBack1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsBack2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsBack2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsBack3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsBack3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsCalibrationError1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsCalibrationError1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsCalibrationError2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsCalibrationError2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsCalibrationError3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsCalibrationError3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsSkip1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsSkip1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsSkip2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsSkip2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property InstructionsSkip3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InstructionsSkip3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Line() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Line"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ModesContinuousOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ModesContinuousOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ModesContinuousON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ModesContinuousON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ModesGcodeOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ModesGcodeOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ModesGcodeON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ModesGcodeON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ModesIncrementalOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ModesIncrementalOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ModesIncrementalON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ModesIncrementalON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Ok_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ok_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Ok_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ok_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Ok_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ok_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property PositionGrayed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PositionGrayed"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property PositionH() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PositionH"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property PositionV() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PositionV"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Reset1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reset1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Reset2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reset2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Reset3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reset3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SetLine1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SetLine1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SetLine2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SetLine2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SetLine3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SetLine3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedFAST() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedFAST"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedFaster1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedFaster1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedFaster2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedFaster2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedFaster3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedFaster3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedMedFAST() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedMedFAST"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedMedSLOW() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedMedSLOW"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedSLOW() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedSLOW"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedSlower1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedSlower1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedSlower2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedSlower2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SpeedSlower3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SpeedSlower3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VLengthOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VLengthOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VSet1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VSet1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VSet2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VSet2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VSet3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VSet3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VShow1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VShow1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VShow2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VShow2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VShow3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VShow3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VSpindleOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VSpindleOFF"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VSpindleON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VSpindleON"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property WaxCalBlock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WaxCalBlock"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Zero_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zero_1"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Zero_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zero_2"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Zero_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zero_3"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property picCoolant() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picCoolant"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property picCutters() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picCutters"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property picPosition() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picPosition"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property picPump() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picPump"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property picSpindles() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picSpindles"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property picToolLength() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picToolLength"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlCalibrationOptions() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlCalibrationOptions"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlControls() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlControls"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlFixture() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlFixture"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlGCode() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlGCode"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlHubCalibration() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlHubCalibration"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlHubCalibrationPicker() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlHubCalibrationPicker"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlInstructions() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlInstructions"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlJogControls() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlJogControls"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlMode() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlMode"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlNudge() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlNudge"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlRevoHours() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlRevoHours"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlRunTime() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlRunTime"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlToolSensorOffset() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlToolSensorOffset"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property pnlWax() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pnlWax"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
