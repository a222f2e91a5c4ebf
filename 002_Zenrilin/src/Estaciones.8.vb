Imports System.IO.Ports
Imports System.Data.SQLite
Imports Zenrilin.Firmas
Imports System.Math
Imports Zenrilin.Peticiones
Imports Zenrilin.DatabaseTools
Imports System.DateTime
Imports Zenrilin.Alarmas

Partial Class Estaciones

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a station record from the exported settings file at Path, which is only read here.
    ''' Each model branch reads only the channels that model has, and every other field keeps what
    ''' Initialize gave it. If VERSION matches no known alias, no branch runs, so Model, Name and
    ''' Phone_Num are not set, and the record is still returned with only the three flags below
    ''' applied.
    ''' </summary>
    Function ImportHCF(ByRef Path As String) As TPNemos
        ' The record is built in this local and handed to the caller only by the final assignment
        ' to ImportHCF. If any GetFromINI call throws part way through, the exception leaves the
        ' function and the caller gets no record at all.
        Dim NmNm As TPNemos
        ' Initialize must run before any field is written. The branches index the array fields
        ' directly, and every slot a branch skips relies on the value set here. Examples are
        ' TCR120's Group, NEMOS_LQ's AI_Name(1) to AI_Name(3), and DI_Name(8) for every model
        ' except HERMES_LC2.
        NmNm.Initialize()
        ' The model is taken from VERSION in the "General" section. It must equal one of the alias
        ' constants exactly to select a branch. Note that this section is written "General" here
        ' but "GENERAL" everywhere else.
        Dim stModel As String = GetFromINI("General", "VERSION", Path)
        ' The branches are tested in order and the first match wins. If two alias constants held
        ' the same string, only the earlier branch could ever run. Nothing here trims or
        ' normalises stModel, so a value that differs from a constant only by surrounding spaces
        ' selects no branch unless GetFromINI strips them.
        If stModel = NEMOS_ALIAS Then
            ' Model is set from the constant that was just compared against stModel, not from the
            ' raw string, and every other branch does the same with its own constant.
            NmNm.Model = NEMOS_ALIAS
            ' Every branch, TCR120 included, reads the station name from key NOMBRE in section
            ' GENERAL. Only the channel sections differ between models.
            NmNm.Name = GetFromINI("GENERAL", "NOMBRE", Path)
            ' Group is blanked in every branch except TCR120, where it keeps its initialized
            ' value.
            NmNm.Group = ""
            ' Every model except TCR120 gets the fixed password "1234". No password is read from
            ' the file.
            NmNm.Password = "1234" : NmNm.Phone_Num = GetFromINI("GENERAL", "PTLF", Path)
            ' NEMOS reads four analog channels, and channel n always comes from section "ANALOG
            ' n". AI_Name therefore needs at least four slots, indexes 0 to 3, or this line
            ' throws.
            NmNm.AI_Name(0) = GetFromINI("ANALOG 0", "NOMBRE", Path) : NmNm.AI_Name(1) = GetFromINI("ANALOG 1", "NOMBRE", Path) : NmNm.AI_Name(2) = GetFromINI("ANALOG 2", "NOMBRE", Path) : NmNm.AI_Name(3) = GetFromINI("ANALOG 3", "NOMBRE", Path)
            ' Units are read from the same section as the names on the line above, so each name
            ' stays paired with its unit. For example, AI_Name(2) and AI_Unit(2) both come from
            ' section "ANALOG 2".
            NmNm.AI_Unit(0) = GetFromINI("ANALOG 0", "UNIDAD", Path) : NmNm.AI_Unit(1) = GetFromINI("ANALOG 1", "UNIDAD", Path) : NmNm.AI_Unit(2) = GetFromINI("ANALOG 2", "UNIDAD", Path) : NmNm.AI_Unit(3) = GetFromINI("ANALOG 3", "UNIDAD", Path)
            ' Only the NEMOS branch reads the AUX 0 to AUX 3 sections.
            NmNm.AUX_Name(0) = GetFromINI("AUX 0", "NOMBRE", Path) : NmNm.AUX_Name(1) = GetFromINI("AUX 1", "NOMBRE", Path) : NmNm.AUX_Name(2) = GetFromINI("AUX 2", "NOMBRE", Path) : NmNm.AUX_Name(3) = GetFromINI("AUX 3", "NOMBRE", Path)
            ' AUX_Unit, like AUX_Name, must hold indexes 0 to 3. Because no other branch reads AUX
            ' sections, these fields keep their initialized values for all other models.
            NmNm.AUX_Unit(0) = GetFromINI("AUX 0", "UNIDAD", Path) : NmNm.AUX_Unit(1) = GetFromINI("AUX 1", "UNIDAD", Path) : NmNm.AUX_Unit(2) = GetFromINI("AUX 2", "UNIDAD", Path) : NmNm.AUX_Unit(3) = GetFromINI("AUX 3", "UNIDAD", Path)
            ' Digital inputs have only a name here. No branch reads a unit for a digital channel,
            ' so there is no DI_Unit assignment anywhere in this function.
            NmNm.DI_Name(0) = GetFromINI("DIGITAL 0", "NOMBRE", Path) : NmNm.DI_Name(1) = GetFromINI("DIGITAL 1", "NOMBRE", Path) : NmNm.DI_Name(2) = GetFromINI("DIGITAL 2", "NOMBRE", Path) : NmNm.DI_Name(3) = GetFromINI("DIGITAL 3", "NOMBRE", Path)
            ' NEMOS reads eight digital inputs, DIGITAL 0 to DIGITAL 7, so DI_Name must hold at
            ' least eight slots. Index 8 is left as initialized.
            NmNm.DI_Name(4) = GetFromINI("DIGITAL 4", "NOMBRE", Path) : NmNm.DI_Name(5) = GetFromINI("DIGITAL 5", "NOMBRE", Path) : NmNm.DI_Name(6) = GetFromINI("DIGITAL 6", "NOMBRE", Path) : NmNm.DI_Name(7) = GetFromINI("DIGITAL 7", "NOMBRE", Path)
            ' Eight flow channels come from sections "CAUDAL 0" to "CAUDAL 7". FL_Name(5), for
            ' example, is read from key NOMBRE in section "CAUDAL 5".
            NmNm.FL_Name(0) = GetFromINI("CAUDAL 0", "NOMBRE", Path) : NmNm.FL_Name(1) = GetFromINI("CAUDAL 1", "NOMBRE", Path) : NmNm.FL_Name(2) = GetFromINI("CAUDAL 2", "NOMBRE", Path) : NmNm.FL_Name(3) = GetFromINI("CAUDAL 3", "NOMBRE", Path)
            NmNm.FL_Name(4) = GetFromINI("CAUDAL 4", "NOMBRE", Path) : NmNm.FL_Name(5) = GetFromINI("CAUDAL 5", "NOMBRE", Path) : NmNm.FL_Name(6) = GetFromINI("CAUDAL 6", "NOMBRE", Path) : NmNm.FL_Name(7) = GetFromINI("CAUDAL 7", "NOMBRE", Path)
            ' FL_Unit must also hold eight slots. Its values pair by index with FL_Name from the
            ' two lines above.
            NmNm.FL_Unit(0) = GetFromINI("CAUDAL 0", "UNIDAD", Path) : NmNm.FL_Unit(1) = GetFromINI("CAUDAL 1", "UNIDAD", Path) : NmNm.FL_Unit(2) = GetFromINI("CAUDAL 2", "UNIDAD", Path) : NmNm.FL_Unit(3) = GetFromINI("CAUDAL 3", "UNIDAD", Path)
            NmNm.FL_Unit(4) = GetFromINI("CAUDAL 4", "UNIDAD", Path) : NmNm.FL_Unit(5) = GetFromINI("CAUDAL 5", "UNIDAD", Path) : NmNm.FL_Unit(6) = GetFromINI("CAUDAL 6", "UNIDAD", Path) : NmNm.FL_Unit(7) = GetFromINI("CAUDAL 7", "UNIDAD", Path)
            ' Four MATH channels are read the same way in the NEMOS, NEMOS_LQ, TCR200 and both
            ' Hermes branches. The TCR120 branch never reads them.
            NmNm.MATH_Name(0) = GetFromINI("MATH 0", "NOMBRE", Path) : NmNm.MATH_Name(1) = GetFromINI("MATH 1", "NOMBRE", Path) : NmNm.MATH_Name(2) = GetFromINI("MATH 2", "NOMBRE", Path) : NmNm.MATH_Name(3) = GetFromINI("MATH 3", "NOMBRE", Path)
            NmNm.MATH_Unit(0) = GetFromINI("MATH 0", "UNIDAD", Path) : NmNm.MATH_Unit(1) = GetFromINI("MATH 1", "UNIDAD", Path) : NmNm.MATH_Unit(2) = GetFromINI("MATH 2", "UNIDAD", Path) : NmNm.MATH_Unit(3) = GetFromINI("MATH 3", "UNIDAD", Path)
        ElseIf stModel = NEMOS_LQ_ALIAS Then
            ' This branch sets Name, Group, Password and Phone_Num exactly as the NEMOS branch
            ' does. Only the set of channels read differs.
            NmNm.Model = NEMOS_LQ_ALIAS
            NmNm.Name = GetFromINI("GENERAL", "NOMBRE", Path)
            NmNm.Group = ""
            NmNm.Password = "1234" : NmNm.Phone_Num = GetFromINI("GENERAL", "PTLF", Path)
            ' This model reads fewer channels than NEMOS: one analog input, four digital inputs
            ' and two flow channels. The higher indexes keep their initialized values rather than
            ' being read from the file.
            NmNm.AI_Name(0) = GetFromINI("ANALOG 0", "NOMBRE", Path)
            ' Only the unit for ANALOG 0 is read, matching the single analog name above.
            ' AI_Unit(1) to AI_Unit(3) keep their initialized values.
            NmNm.AI_Unit(0) = GetFromINI("ANALOG 0", "UNIDAD", Path)
            ' Only four digital inputs are read for this model, so DI_Name(4) to DI_Name(7) are
            ' left as Initialize set them.
            NmNm.DI_Name(0) = GetFromINI("DIGITAL 0", "NOMBRE", Path) : NmNm.DI_Name(1) = GetFromINI("DIGITAL 1", "NOMBRE", Path) : NmNm.DI_Name(2) = GetFromINI("DIGITAL 2", "NOMBRE", Path) : NmNm.DI_Name(3) = GetFromINI("DIGITAL 3", "NOMBRE", Path)
            ' The two flow names come from CAUDAL 0 and CAUDAL 1, and FL_Name(2) to FL_Name(7) are
            ' untouched.
            NmNm.FL_Name(0) = GetFromINI("CAUDAL 0", "NOMBRE", Path) : NmNm.FL_Name(1) = GetFromINI("CAUDAL 1", "NOMBRE", Path)
            NmNm.FL_Unit(0) = GetFromINI("CAUDAL 0", "UNIDAD", Path) : NmNm.FL_Unit(1) = GetFromINI("CAUDAL 1", "UNIDAD", Path)
            ' Although this model reads fewer channels than NEMOS, it still reads all four MATH
            ' channels, 0 to 3.
            NmNm.MATH_Name(0) = GetFromINI("MATH 0", "NOMBRE", Path) : NmNm.MATH_Name(1) = GetFromINI("MATH 1", "NOMBRE", Path) : NmNm.MATH_Name(2) = GetFromINI("MATH 2", "NOMBRE", Path) : NmNm.MATH_Name(3) = GetFromINI("MATH 3", "NOMBRE", Path)
            NmNm.MATH_Unit(0) = GetFromINI("MATH 0", "UNIDAD", Path) : NmNm.MATH_Unit(1) = GetFromINI("MATH 1", "UNIDAD", Path) : NmNm.MATH_Unit(2) = GetFromINI("MATH 2", "UNIDAD", Path) : NmNm.MATH_Unit(3) = GetFromINI("MATH 3", "UNIDAD", Path)
        ElseIf stModel = TCR200_ALIAS Then
            ' For its analog, digital and flow channels, this branch reads the same sections and
            ' keys as the NEMOS branch. What it adds is the Modbus block below.
            NmNm.Model = TCR200_ALIAS
            NmNm.Name = GetFromINI("GENERAL", "NOMBRE", Path)
            NmNm.Group = ""
            NmNm.Password = "1234" : NmNm.Phone_Num = GetFromINI("GENERAL", "PTLF", Path)
            ' Four analog names are read here, from ANALOG 0 to ANALOG 3, just as for NEMOS.
            NmNm.AI_Name(0) = GetFromINI("ANALOG 0", "NOMBRE", Path) : NmNm.AI_Name(1) = GetFromINI("ANALOG 1", "NOMBRE", Path) : NmNm.AI_Name(2) = GetFromINI("ANALOG 2", "NOMBRE", Path) : NmNm.AI_Name(3) = GetFromINI("ANALOG 3", "NOMBRE", Path)
            NmNm.AI_Unit(0) = GetFromINI("ANALOG 0", "UNIDAD", Path) : NmNm.AI_Unit(1) = GetFromINI("ANALOG 1", "UNIDAD", Path) : NmNm.AI_Unit(2) = GetFromINI("ANALOG 2", "UNIDAD", Path) : NmNm.AI_Unit(3) = GetFromINI("ANALOG 3", "UNIDAD", Path)
            ' Eight digital names are read, DIGITAL 0 to DIGITAL 7. DI_Name(8) keeps its
            ' initialized value.
            NmNm.DI_Name(0) = GetFromINI("DIGITAL 0", "NOMBRE", Path) : NmNm.DI_Name(1) = GetFromINI("DIGITAL 1", "NOMBRE", Path) : NmNm.DI_Name(2) = GetFromINI("DIGITAL 2", "NOMBRE", Path) : NmNm.DI_Name(3) = GetFromINI("DIGITAL 3", "NOMBRE", Path)
            NmNm.DI_Name(4) = GetFromINI("DIGITAL 4", "NOMBRE", Path) : NmNm.DI_Name(5) = GetFromINI("DIGITAL 5", "NOMBRE", Path) : NmNm.DI_Name(6) = GetFromINI("DIGITAL 6", "NOMBRE", Path) : NmNm.DI_Name(7) = GetFromINI("DIGITAL 7", "NOMBRE", Path)
            ' Flow names come from CAUDAL 0 to CAUDAL 7, with FL_Name(n) taken from section
            ' "CAUDAL n".
            NmNm.FL_Name(0) = GetFromINI("CAUDAL 0", "NOMBRE", Path) : NmNm.FL_Name(1) = GetFromINI("CAUDAL 1", "NOMBRE", Path) : NmNm.FL_Name(2) = GetFromINI("CAUDAL 2", "NOMBRE", Path) : NmNm.FL_Name(3) = GetFromINI("CAUDAL 3", "NOMBRE", Path)
            NmNm.FL_Name(4) = GetFromINI("CAUDAL 4", "NOMBRE", Path) : NmNm.FL_Name(5) = GetFromINI("CAUDAL 5", "NOMBRE", Path) : NmNm.FL_Name(6) = GetFromINI("CAUDAL 6", "NOMBRE", Path) : NmNm.FL_Name(7) = GetFromINI("CAUDAL 7", "NOMBRE", Path)
            NmNm.FL_Unit(0) = GetFromINI("CAUDAL 0", "UNIDAD", Path) : NmNm.FL_Unit(1) = GetFromINI("CAUDAL 1", "UNIDAD", Path) : NmNm.FL_Unit(2) = GetFromINI("CAUDAL 2", "UNIDAD", Path) : NmNm.FL_Unit(3) = GetFromINI("CAUDAL 3", "UNIDAD", Path)
            NmNm.FL_Unit(4) = GetFromINI("CAUDAL 4", "UNIDAD", Path) : NmNm.FL_Unit(5) = GetFromINI("CAUDAL 5", "UNIDAD", Path) : NmNm.FL_Unit(6) = GetFromINI("CAUDAL 6", "UNIDAD", Path) : NmNm.FL_Unit(7) = GetFromINI("CAUDAL 7", "UNIDAD", Path)
            ' TCR200 is the only model with Modbus channels, read as MODBUS 0 to MODBUS 31.
            ' MB_Name and MB_Unit must each hold 32 entries. Unlike NEMOS, this model has no AUX
            ' sections.
            NmNm.MB_Name(0) = GetFromINI("MODBUS 0", "NOMBRE", Path) : NmNm.MB_Name(1) = GetFromINI("MODBUS 1", "NOMBRE", Path) : NmNm.MB_Name(2) = GetFromINI("MODBUS 2", "NOMBRE", Path) : NmNm.MB_Name(3) = GetFromINI("MODBUS 3", "NOMBRE", Path)
            ' Each Modbus index n maps to section "MODBUS n". For example, MB_Name(17) is read
            ' from key NOMBRE in section "MODBUS 17".
            NmNm.MB_Name(4) = GetFromINI("MODBUS 4", "NOMBRE", Path) : NmNm.MB_Name(5) = GetFromINI("MODBUS 5", "NOMBRE", Path) : NmNm.MB_Name(6) = GetFromINI("MODBUS 6", "NOMBRE", Path) : NmNm.MB_Name(7) = GetFromINI("MODBUS 7", "NOMBRE", Path)
            NmNm.MB_Name(8) = GetFromINI("MODBUS 8", "NOMBRE", Path) : NmNm.MB_Name(9) = GetFromINI("MODBUS 9", "NOMBRE", Path) : NmNm.MB_Name(10) = GetFromINI("MODBUS 10", "NOMBRE", Path) : NmNm.MB_Name(11) = GetFromINI("MODBUS 11", "NOMBRE", Path)
            NmNm.MB_Name(12) = GetFromINI("MODBUS 12", "NOMBRE", Path) : NmNm.MB_Name(13) = GetFromINI("MODBUS 13", "NOMBRE", Path) : NmNm.MB_Name(14) = GetFromINI("MODBUS 14", "NOMBRE", Path) : NmNm.MB_Name(15) = GetFromINI("MODBUS 15", "NOMBRE", Path)
            NmNm.MB_Name(16) = GetFromINI("MODBUS 16", "NOMBRE", Path) : NmNm.MB_Name(17) = GetFromINI("MODBUS 17", "NOMBRE", Path) : NmNm.MB_Name(18) = GetFromINI("MODBUS 18", "NOMBRE", Path) : NmNm.MB_Name(19) = GetFromINI("MODBUS 19", "NOMBRE", Path)
            NmNm.MB_Name(20) = GetFromINI("MODBUS 20", "NOMBRE", Path) : NmNm.MB_Name(21) = GetFromINI("MODBUS 21", "NOMBRE", Path) : NmNm.MB_Name(22) = GetFromINI("MODBUS 22", "NOMBRE", Path) : NmNm.MB_Name(23) = GetFromINI("MODBUS 23", "NOMBRE", Path)
            NmNm.MB_Name(24) = GetFromINI("MODBUS 24", "NOMBRE", Path) : NmNm.MB_Name(25) = GetFromINI("MODBUS 25", "NOMBRE", Path) : NmNm.MB_Name(26) = GetFromINI("MODBUS 26", "NOMBRE", Path) : NmNm.MB_Name(27) = GetFromINI("MODBUS 27", "NOMBRE", Path)
            ' This line finishes the names at index 31. A file with a MODBUS 32 section or higher
            ' would have that section ignored, because nothing here reads it.
            NmNm.MB_Name(28) = GetFromINI("MODBUS 28", "NOMBRE", Path) : NmNm.MB_Name(29) = GetFromINI("MODBUS 29", "NOMBRE", Path) : NmNm.MB_Name(30) = GetFromINI("MODBUS 30", "NOMBRE", Path) : NmNm.MB_Name(31) = GetFromINI("MODBUS 31", "NOMBRE", Path)
            ' The Modbus units come from key UNIDAD in the same "MODBUS n" section as the matching
            ' name, so MB_Unit(n) pairs with MB_Name(n).
            NmNm.MB_Unit(0) = GetFromINI("MODBUS 0", "UNIDAD", Path) : NmNm.MB_Unit(1) = GetFromINI("MODBUS 1", "UNIDAD", Path) : NmNm.MB_Unit(2) = GetFromINI("MODBUS 2", "UNIDAD", Path) : NmNm.MB_Unit(3) = GetFromINI("MODBUS 3", "UNIDAD", Path)
            NmNm.MB_Unit(4) = GetFromINI("MODBUS 4", "UNIDAD", Path) : NmNm.MB_Unit(5) = GetFromINI("MODBUS 5", "UNIDAD", Path) : NmNm.MB_Unit(6) = GetFromINI("MODBUS 6", "UNIDAD", Path) : NmNm.MB_Unit(7) = GetFromINI("MODBUS 7", "UNIDAD", Path)
            NmNm.MB_Unit(8) = GetFromINI("MODBUS 8", "UNIDAD", Path) : NmNm.MB_Unit(9) = GetFromINI("MODBUS 9", "UNIDAD", Path) : NmNm.MB_Unit(10) = GetFromINI("MODBUS 10", "UNIDAD", Path) : NmNm.MB_Unit(11) = GetFromINI("MODBUS 11", "UNIDAD", Path)
            NmNm.MB_Unit(12) = GetFromINI("MODBUS 12", "UNIDAD", Path) : NmNm.MB_Unit(13) = GetFromINI("MODBUS 13", "UNIDAD", Path) : NmNm.MB_Unit(14) = GetFromINI("MODBUS 14", "UNIDAD", Path) : NmNm.MB_Unit(15) = GetFromINI("MODBUS 15", "UNIDAD", Path)
            NmNm.MB_Unit(16) = GetFromINI("MODBUS 16", "UNIDAD", Path) : NmNm.MB_Unit(17) = GetFromINI("MODBUS 17", "UNIDAD", Path) : NmNm.MB_Unit(18) = GetFromINI("MODBUS 18", "UNIDAD", Path) : NmNm.MB_Unit(19) = GetFromINI("MODBUS 19", "UNIDAD", Path)
            NmNm.MB_Unit(20) = GetFromINI("MODBUS 20", "UNIDAD", Path) : NmNm.MB_Unit(21) = GetFromINI("MODBUS 21", "UNIDAD", Path) : NmNm.MB_Unit(22) = GetFromINI("MODBUS 22", "UNIDAD", Path) : NmNm.MB_Unit(23) = GetFromINI("MODBUS 23", "UNIDAD", Path)
            NmNm.MB_Unit(24) = GetFromINI("MODBUS 24", "UNIDAD", Path) : NmNm.MB_Unit(25) = GetFromINI("MODBUS 25", "UNIDAD", Path) : NmNm.MB_Unit(26) = GetFromINI("MODBUS 26", "UNIDAD", Path) : NmNm.MB_Unit(27) = GetFromINI("MODBUS 27", "UNIDAD", Path)
            ' MB_Unit reaches index 31 here. Together with the names, this branch makes 64 Modbus
            ' reads.
            NmNm.MB_Unit(28) = GetFromINI("MODBUS 28", "UNIDAD", Path) : NmNm.MB_Unit(29) = GetFromINI("MODBUS 29", "UNIDAD", Path) : NmNm.MB_Unit(30) = GetFromINI("MODBUS 30", "UNIDAD", Path) : NmNm.MB_Unit(31) = GetFromINI("MODBUS 31", "UNIDAD", Path)
            ' TCR200 reads the same four MATH channels as NEMOS.
            NmNm.MATH_Name(0) = GetFromINI("MATH 0", "NOMBRE", Path) : NmNm.MATH_Name(1) = GetFromINI("MATH 1", "NOMBRE", Path) : NmNm.MATH_Name(2) = GetFromINI("MATH 2", "NOMBRE", Path) : NmNm.MATH_Name(3) = GetFromINI("MATH 3", "NOMBRE", Path)
            NmNm.MATH_Unit(0) = GetFromINI("MATH 0", "UNIDAD", Path) : NmNm.MATH_Unit(1) = GetFromINI("MATH 1", "UNIDAD", Path) : NmNm.MATH_Unit(2) = GetFromINI("MATH 2", "UNIDAD", Path) : NmNm.MATH_Unit(3) = GetFromINI("MATH 3", "UNIDAD", Path)
        ElseIf stModel = HERMES_LC2_ALIAS Then
            ' The General fields are set exactly as in the earlier branches.
            NmNm.Model = HERMES_LC2_ALIAS
            NmNm.Name = GetFromINI("GENERAL", "NOMBRE", Path)
            NmNm.Group = ""
            NmNm.Password = "1234" : NmNm.Phone_Num = GetFromINI("GENERAL", "PTLF", Path)
            ' Both Hermes models read four 1-wire channels in place of analog inputs, so AI_Name
            ' and AI_Unit are not read for them.
            NmNm.ONEW_Name(0) = GetFromINI("1WIRE 0", "NOMBRE", Path) : NmNm.ONEW_Name(1) = GetFromINI("1WIRE 1", "NOMBRE", Path) : NmNm.ONEW_Name(2) = GetFromINI("1WIRE 2", "NOMBRE", Path) : NmNm.ONEW_Name(3) = GetFromINI("1WIRE 3", "NOMBRE", Path)
            ' Units for the 1-wire channels come from the same "1WIRE n" sections as the names, so
            ' ONEW_Unit(n) pairs with ONEW_Name(n).
            NmNm.ONEW_Unit(0) = GetFromINI("1WIRE 0", "UNIDAD", Path) : NmNm.ONEW_Unit(1) = GetFromINI("1WIRE 1", "UNIDAD", Path) : NmNm.ONEW_Unit(2) = GetFromINI("1WIRE 2", "UNIDAD", Path) : NmNm.ONEW_Unit(3) = GetFromINI("1WIRE 3", "UNIDAD", Path)
            ' Digital names are read here from DIGITAL 0 to DIGITAL 3, and the line after the next
            ' comment continues from index 4.
            NmNm.DI_Name(0) = GetFromINI("DIGITAL 0", "NOMBRE", Path) : NmNm.DI_Name(1) = GetFromINI("DIGITAL 1", "NOMBRE", Path) : NmNm.DI_Name(2) = GetFromINI("DIGITAL 2", "NOMBRE", Path) : NmNm.DI_Name(3) = GetFromINI("DIGITAL 3", "NOMBRE", Path)
            ' LC2 reads a ninth digital input, DIGITAL 8, which LC1 does not. DI_Name must hold
            ' index 8, or this line throws IndexOutOfRangeException for LC2 files.
            NmNm.DI_Name(4) = GetFromINI("DIGITAL 4", "NOMBRE", Path) : NmNm.DI_Name(5) = GetFromINI("DIGITAL 5", "NOMBRE", Path) : NmNm.DI_Name(6) = GetFromINI("DIGITAL 6", "NOMBRE", Path) : NmNm.DI_Name(7) = GetFromINI("DIGITAL 7", "NOMBRE", Path) : NmNm.DI_Name(8) = GetFromINI("DIGITAL 8", "NOMBRE", Path)
            ' Both Hermes models read the full eight flow channels, CAUDAL 0 to CAUDAL 7.
            NmNm.FL_Name(0) = GetFromINI("CAUDAL 0", "NOMBRE", Path) : NmNm.FL_Name(1) = GetFromINI("CAUDAL 1", "NOMBRE", Path) : NmNm.FL_Name(2) = GetFromINI("CAUDAL 2", "NOMBRE", Path) : NmNm.FL_Name(3) = GetFromINI("CAUDAL 3", "NOMBRE", Path)
            NmNm.FL_Name(4) = GetFromINI("CAUDAL 4", "NOMBRE", Path) : NmNm.FL_Name(5) = GetFromINI("CAUDAL 5", "NOMBRE", Path) : NmNm.FL_Name(6) = GetFromINI("CAUDAL 6", "NOMBRE", Path) : NmNm.FL_Name(7) = GetFromINI("CAUDAL 7", "NOMBRE", Path)
            NmNm.FL_Unit(0) = GetFromINI("CAUDAL 0", "UNIDAD", Path) : NmNm.FL_Unit(1) = GetFromINI("CAUDAL 1", "UNIDAD", Path) : NmNm.FL_Unit(2) = GetFromINI("CAUDAL 2", "UNIDAD", Path) : NmNm.FL_Unit(3) = GetFromINI("CAUDAL 3", "UNIDAD", Path)
            NmNm.FL_Unit(4) = GetFromINI("CAUDAL 4", "UNIDAD", Path) : NmNm.FL_Unit(5) = GetFromINI("CAUDAL 5", "UNIDAD", Path) : NmNm.FL_Unit(6) = GetFromINI("CAUDAL 6", "UNIDAD", Path) : NmNm.FL_Unit(7) = GetFromINI("CAUDAL 7", "UNIDAD", Path)
            ' The four MATH channels are read as in the other non-TCR120 branches.
            NmNm.MATH_Name(0) = GetFromINI("MATH 0", "NOMBRE", Path) : NmNm.MATH_Name(1) = GetFromINI("MATH 1", "NOMBRE", Path) : NmNm.MATH_Name(2) = GetFromINI("MATH 2", "NOMBRE", Path) : NmNm.MATH_Name(3) = GetFromINI("MATH 3", "NOMBRE", Path)
            NmNm.MATH_Unit(0) = GetFromINI("MATH 0", "UNIDAD", Path) : NmNm.MATH_Unit(1) = GetFromINI("MATH 1", "UNIDAD", Path) : NmNm.MATH_Unit(2) = GetFromINI("MATH 2", "UNIDAD", Path) : NmNm.MATH_Unit(3) = GetFromINI("MATH 3", "UNIDAD", Path)
        ElseIf stModel = HERMES_LC1_ALIAS Then
            ' This branch reads the same sections and keys as the HERMES_LC2 branch, except that
            ' it stops at DIGITAL 7.
            NmNm.Model = HERMES_LC1_ALIAS
            NmNm.Name = GetFromINI("GENERAL", "NOMBRE", Path)
            NmNm.Group = ""
            NmNm.Password = "1234" : NmNm.Phone_Num = GetFromINI("GENERAL", "PTLF", Path)
            ' 1-wire names are read from "1WIRE 0" to "1WIRE 3", and AI_Name stays as initialized.
            NmNm.ONEW_Name(0) = GetFromINI("1WIRE 0", "NOMBRE", Path) : NmNm.ONEW_Name(1) = GetFromINI("1WIRE 1", "NOMBRE", Path) : NmNm.ONEW_Name(2) = GetFromINI("1WIRE 2", "NOMBRE", Path) : NmNm.ONEW_Name(3) = GetFromINI("1WIRE 3", "NOMBRE", Path)
            NmNm.ONEW_Unit(0) = GetFromINI("1WIRE 0", "UNIDAD", Path) : NmNm.ONEW_Unit(1) = GetFromINI("1WIRE 1", "UNIDAD", Path) : NmNm.ONEW_Unit(2) = GetFromINI("1WIRE 2", "UNIDAD", Path) : NmNm.ONEW_Unit(3) = GetFromINI("1WIRE 3", "UNIDAD", Path)
            NmNm.DI_Name(0) = GetFromINI("DIGITAL 0", "NOMBRE", Path) : NmNm.DI_Name(1) = GetFromINI("DIGITAL 1", "NOMBRE", Path) : NmNm.DI_Name(2) = GetFromINI("DIGITAL 2", "NOMBRE", Path) : NmNm.DI_Name(3) = GetFromINI("DIGITAL 3", "NOMBRE", Path)
            ' DIGITAL 7 is the last digital input read for this model, so DI_Name(8) keeps its
            ' initialized value for LC1 files.
            NmNm.DI_Name(4) = GetFromINI("DIGITAL 4", "NOMBRE", Path) : NmNm.DI_Name(5) = GetFromINI("DIGITAL 5", "NOMBRE", Path) : NmNm.DI_Name(6) = GetFromINI("DIGITAL 6", "NOMBRE", Path) : NmNm.DI_Name(7) = GetFromINI("DIGITAL 7", "NOMBRE", Path)
            ' Eight flow names are read, as for LC2.
            NmNm.FL_Name(0) = GetFromINI("CAUDAL 0", "NOMBRE", Path) : NmNm.FL_Name(1) = GetFromINI("CAUDAL 1", "NOMBRE", Path) : NmNm.FL_Name(2) = GetFromINI("CAUDAL 2", "NOMBRE", Path) : NmNm.FL_Name(3) = GetFromINI("CAUDAL 3", "NOMBRE", Path)
            NmNm.FL_Name(4) = GetFromINI("CAUDAL 4", "NOMBRE", Path) : NmNm.FL_Name(5) = GetFromINI("CAUDAL 5", "NOMBRE", Path) : NmNm.FL_Name(6) = GetFromINI("CAUDAL 6", "NOMBRE", Path) : NmNm.FL_Name(7) = GetFromINI("CAUDAL 7", "NOMBRE", Path)
            NmNm.FL_Unit(0) = GetFromINI("CAUDAL 0", "UNIDAD", Path) : NmNm.FL_Unit(1) = GetFromINI("CAUDAL 1", "UNIDAD", Path) : NmNm.FL_Unit(2) = GetFromINI("CAUDAL 2", "UNIDAD", Path) : NmNm.FL_Unit(3) = GetFromINI("CAUDAL 3", "UNIDAD", Path)
            NmNm.FL_Unit(4) = GetFromINI("CAUDAL 4", "UNIDAD", Path) : NmNm.FL_Unit(5) = GetFromINI("CAUDAL 5", "UNIDAD", Path) : NmNm.FL_Unit(6) = GetFromINI("CAUDAL 6", "UNIDAD", Path) : NmNm.FL_Unit(7) = GetFromINI("CAUDAL 7", "UNIDAD", Path)
            ' The four MATH channels are read here.
            NmNm.MATH_Name(0) = GetFromINI("MATH 0", "NOMBRE", Path) : NmNm.MATH_Name(1) = GetFromINI("MATH 1", "NOMBRE", Path) : NmNm.MATH_Name(2) = GetFromINI("MATH 2", "NOMBRE", Path) : NmNm.MATH_Name(3) = GetFromINI("MATH 3", "NOMBRE", Path)
            NmNm.MATH_Unit(0) = GetFromINI("MATH 0", "UNIDAD", Path) : NmNm.MATH_Unit(1) = GetFromINI("MATH 1", "UNIDAD", Path) : NmNm.MATH_Unit(2) = GetFromINI("MATH 2", "UNIDAD", Path) : NmNm.MATH_Unit(3) = GetFromINI("MATH 3", "UNIDAD", Path)
        ElseIf stModel = TCR120_ALIAS Then
            ' This is the last branch tested. Any VERSION value that reaches past it selects
            ' nothing.
            NmNm.Model = TCR120_ALIAS
            ' The name still comes from the GENERAL section, the same as for the other models.
            ' Only the channel sections use the TCR120 layout.
            NmNm.Name = GetFromINI("GENERAL", "NOMBRE", Path)
            NmNm.Password = "" ' Los TCR120 no tienen password, y como la casilla identif. se cambia automagicamente cada vez abrimos la estacion luego ella solo, no nos sirve para controlar el password
            ' Here the phone number is read on its own line, from the same GENERAL section and
            ' PTLF key used by the other branches.
            NmNm.Phone_Num = GetFromINI("GENERAL", "PTLF", Path)
            ' TCR120 files use a different layout from the other models: "Analog" and "Digital"
            ' sections with TEXTn and UNn keys instead of numbered sections with NOMBRE and
            ' UNIDAD. Names pass through GetTCR120SignalName, but units are copied as read.
            NmNm.AI_Name(0) = GetTCR120SignalName(GetFromINI("Analog", "TEXT0", Path))
            ' Index n of AI_Name is always taken from key TEXTn in section Analog. For example,
            ' AI_Name(1) is read from TEXT1.
            NmNm.AI_Name(1) = GetTCR120SignalName(GetFromINI("Analog", "TEXT1", Path))
            NmNm.AI_Name(2) = GetTCR120SignalName(GetFromINI("Analog", "TEXT2", Path))
            NmNm.AI_Name(3) = GetTCR120SignalName(GetFromINI("Analog", "TEXT3", Path))
            ' The analog units are stored unchanged from keys UN0 to UN3, with no call to
            ' GetTCR120SignalName.
            NmNm.AI_Unit(0) = GetFromINI("Analog", "UN0", Path)
            ' AI_Unit(n) pairs with AI_Name(n) through the shared digit n in keys UNn and TEXTn.
            NmNm.AI_Unit(1) = GetFromINI("Analog", "UN1", Path) : NmNm.AI_Unit(2) = GetFromINI("Analog", "UN2", Path) : NmNm.AI_Unit(3) = GetFromINI("Analog", "UN3", Path)
            ' Digital names come from keys TEXT0 to TEXT7 in section Digital, each passed through
            ' GetTCR120SignalName like the analog names.
            NmNm.DI_Name(0) = GetTCR120SignalName(GetFromINI("Digital", "TEXT0", Path))
            NmNm.DI_Name(1) = GetTCR120SignalName(GetFromINI("Digital", "TEXT1", Path))
            NmNm.DI_Name(2) = GetTCR120SignalName(GetFromINI("Digital", "TEXT2", Path))
            NmNm.DI_Name(3) = GetTCR120SignalName(GetFromINI("Digital", "TEXT3", Path))
            NmNm.DI_Name(4) = GetTCR120SignalName(GetFromINI("Digital", "TEXT4", Path))
            NmNm.DI_Name(5) = GetTCR120SignalName(GetFromINI("Digital", "TEXT5", Path))
            NmNm.DI_Name(6) = GetTCR120SignalName(GetFromINI("Digital", "TEXT6", Path))
            ' This model reads eight digital inputs, indexes 0 to 7, so DI_Name(8) keeps its
            ' initialized value.
            NmNm.DI_Name(7) = GetTCR120SignalName(GetFromINI("Digital", "TEXT7", Path))

            ' Caudalímetros: Los TCR120 no tienen caudales
            NmNm.FL_Name(0) = "" : NmNm.FL_Name(1) = "" : NmNm.FL_Name(2) = "" : NmNm.FL_Name(3) = "" : NmNm.FL_Name(4) = "" : NmNm.FL_Name(5) = "" : NmNm.FL_Name(6) = "" : NmNm.FL_Name(7) = ""
            ' Only the flow channels are blanked explicitly for TCR120. AUX, MATH, MB and ONEW are
            ' not touched in this branch and keep their initialized values.
            NmNm.FL_Unit(0) = "" : NmNm.FL_Unit(1) = "" : NmNm.FL_Unit(2) = "" : NmNm.FL_Unit(3) = "" : NmNm.FL_Unit(4) = "" : NmNm.FL_Unit(5) = "" : NmNm.FL_Unit(6) = "" : NmNm.FL_Unit(7) = ""
        End If
        ' These flags are set after the model branch, so they apply to every result, including one
        ' with an unrecognised VERSION. New stations download logs and refresh inputs but do not
        ' download min/max values.
        NmNm.DownloadLog = True
        ' This line sets DownloadMinMax to False whatever Initialize gave it, so no imported
        ' station starts with min/max download enabled.
        NmNm.DownloadMinMax = False
        ' UpdateIO is set True for every import, including one where VERSION matched no branch.
        NmNm.UpdateIO = True
        ' As a worked count of GetFromINI calls, including the VERSION read: NEMOS makes 51,
        ' NEMOS_LQ 21, TCR200 107, HERMES_LC2 44, HERMES_LC1 43 and TCR120 19. An unrecognised
        ' model makes only the one VERSION read before this point.
        ImportHCF = NmNm
    End Function

End Class
