''' <summary>
''' Keeps one record for the vertical cutter and one for the horizontal, shows them on the frmMaster
''' labels, and stores them in the CutterV and CutterH sections of RevoCal.ini. MasterReadCutters
''' fills both records from the file and then displays them. The length setters change one record,
''' then log, show and write the whole of it. UpdateCutterTimes adds run time only while bolSpinV or
''' bolSpinH is set, and writes just the RunTime key back.
''' </summary>
Module modCutters
    ' The cutters in the two spindles, the cutters the jobs need, and their pictures.

    ' Job cutters carry the revo.ini CutterType code; None, Pin and Current are the page codes.
    Public Enum ECutterType
        None = 0
        Hollowing = 3
        Pin = 4
        Current = 5
    End Enum

    Public Structure CCutter
        Public Name As String
        Public Type As ECutterType
        Public Angle As Double
        Public Tip As Double
        ''' <summary>
        ''' Not stored in the INI file; SetCutterPic rebuilds it from Type, Angle and Tip.
        ''' </summary>
        Public ImageName As String
        Public Length As Double         ' mm
        Public LengthChange As Double   ' mm, last measured change
        Public JobName As String
        Public RunTime As Long          ' seconds the spindle has run with this cutter
    End Structure

    ''' <summary>
    ''' CutterNone is the starting value for every record ReadCutter builds, so its Name is the
    ''' fallback when the INI has no Name key.
    ''' </summary>
    Public CutterV, CutterH, CutterNone, CutterPin As CCutter
    Public arrCutterV(), arrCutterH() As CCutter

    ' Pictures are Images\Cutter<ImageName>.bmp, VCutter<ImageName>.bmp and so on.
    Public Sub SetCutterPic(ByRef c As CCutter)
        ' For example, Hollowing with Angle 30 and Tip 0.5 gives "3-30-0.5". The invariant culture
        ' keeps a dot as the decimal mark on any locale, so the file name does not change with
        ' regional settings.
        Select Case c.Type
            Case ECutterType.None
                c.ImageName = "None"
            Case ECutterType.Pin
                c.ImageName = "0"
            Case Else
                c.ImageName = CInt(c.Type) & "-" & c.Angle.ToString(Globalization.CultureInfo.InvariantCulture) & "-" & c.Tip.ToString(Globalization.CultureInfo.InvariantCulture)
        End Select
    End Sub

    Public Sub SetCutterVLength(ByVal dblLength As Double)
        ' The change must be taken before Length is overwritten. For example, an old length of
        ' 50.000 and a new one of 49.875 give a LengthChange of -0.125.
        CutterV.LengthChange = dblLength - CutterV.Length
        CutterV.Length = dblLength
        LogWrite(ELogVariable.lvCutterVLength)
        LogWrite(ELogVariable.lvCutterVLengthChange)
        ShowCutterV()
        WriteCutterV()
    End Sub

    Public Sub SetCutterHLength(ByVal dblLength As Double)
        CutterH.LengthChange = dblLength - CutterH.Length
        CutterH.Length = dblLength
        LogWrite(ELogVariable.lvCutterHLength)
        LogWrite(ELogVariable.lvCutterHLengthChange)
        ShowCutterH()
        WriteCutterH()
    End Sub

    Public Sub ShowCutterV()
        frmMaster.lblVCutterTypeT.Text = CutterV.Name
        frmMaster.lblVCutterAngleT.Text = CutterV.Angle & ChrW(176)
        frmMaster.lblVCutterTipT.Text = CutterV.Tip & " mm"
        frmMaster.lblVCutterJobNameT.Text = CutterV.JobName
        frmMaster.lblVCutterLengthT.Text = CutterV.Length.ToString("0.000") & " mm"
        frmMaster.lblVCutterChangedByT.Text = CutterV.LengthChange.ToString("0.000") & " mm"
        frmMaster.lblVCutterTimeT.Text = TimeAsString(TimeSpan.FromSeconds(CutterV.RunTime))
    End Sub

    Public Sub ShowCutterH()
        frmMaster.lblHCutterTypeT.Text = CutterH.Name
        frmMaster.lblHCutterAngleT.Text = CutterH.Angle & ChrW(176)
        frmMaster.lblHCutterTipT.Text = CutterH.Tip & " mm"
        frmMaster.lblHCutterJobNameT.Text = CutterH.JobName
        frmMaster.lblHCutterLengthT.Text = CutterH.Length.ToString("0.000") & " mm"
        frmMaster.lblHCutterChangedByT.Text = CutterH.LengthChange.ToString("0.000") & " mm"
        frmMaster.lblHCutterTimeT.Text = TimeAsString(TimeSpan.FromSeconds(CutterH.RunTime))
    End Sub

    Private Sub WriteCutter(ByVal strSection As String, ByVal c As CCutter)
        Dim strFilename As String = My.Application.Info.DirectoryPath & "\RevoCal.ini"
        INIWrite(strFilename, strSection, "Name", c.Name)
        ' The type is stored as its number, so ReadCutter can turn it back into the enum with
        ' CInt.
        INIWrite(strFilename, strSection, "Type", CStr(CInt(c.Type)))
        INIWrite(strFilename, strSection, "Angle", c.Angle)
        INIWrite(strFilename, strSection, "Tip", c.Tip)
        INIWrite(strFilename, strSection, "Length", c.Length)
        INIWrite(strFilename, strSection, "LengthChange", c.LengthChange)
        INIWrite(strFilename, strSection, "JobName", c.JobName)
        INIWrite(strFilename, strSection, "RunTime", CStr(c.RunTime))
    End Sub

    Private Function ReadCutter(ByVal strSection As String) As CCutter
        Dim strFilename As String = My.Application.Info.DirectoryPath & "\RevoCal.ini"
        ' Copying CutterNone first gives every field a value before the file is read. Name then
        ' falls back to CutterNone's name, while the other fields are overwritten from the file.
        Dim c As CCutter = CutterNone
        c.Name = INIRead(strFilename, strSection, "Name", CutterNone.Name)
        c.Type = CInt(fixs(INIRead(strFilename, strSection, "Type")))
        c.Angle = fixs(INIRead(strFilename, strSection, "Angle"))
        c.Tip = fixs(INIRead(strFilename, strSection, "Tip"))
        c.Length = fixs(INIRead(strFilename, strSection, "Length"))
        c.LengthChange = fixs(INIRead(strFilename, strSection, "LengthChange"))
        c.JobName = INIRead(strFilename, strSection, "JobName")
        c.RunTime = CLng(fixs(INIRead(strFilename, strSection, "RunTime")))
        ' ImageName must be set after Type, Angle and Tip, because it is built from them.
        SetCutterPic(c)
        Return c
    End Function

    Public Sub WriteCutterV()
        WriteCutter("CutterV", CutterV)
    End Sub

    Public Sub WriteCutterH()
        WriteCutter("CutterH", CutterH)
    End Sub

    Public Sub MasterReadCutters()
        ' Both records are read before either is shown, so the two panels are filled from the same
        ' file contents.
        CutterV = ReadCutter("CutterV")
        CutterH = ReadCutter("CutterH")
        ShowCutterV()
        ShowCutterH()
    End Sub

    ' Called once a second: a running spindle adds a second to its cutter, saved once a minute.
    Public Sub UpdateCutterTimes()
        If bolSpinV Then
            CutterV.RunTime += 1
            frmMaster.lblVCutterTimeT.Text = TimeAsString(TimeSpan.FromSeconds(CutterV.RunTime))
            ' The save test uses the cutter's total time rather than a separate counter. For
            ' example, a total that goes from 119 to 120 saves, so up to 59 seconds between saves
            ' exist only in memory.
            If CutterV.RunTime Mod 60 = 0 Then INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "CutterV", "RunTime", CStr(CutterV.RunTime))
        End If
        If bolSpinH Then
            CutterH.RunTime += 1
            frmMaster.lblHCutterTimeT.Text = TimeAsString(TimeSpan.FromSeconds(CutterH.RunTime))
            If CutterH.RunTime Mod 60 = 0 Then INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "CutterH", "RunTime", CStr(CutterH.RunTime))
        End If
    End Sub

End Module
