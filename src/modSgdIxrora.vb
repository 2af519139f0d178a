' Groups private routines around cable-size reference data. One prepares a query over CABO_BITOLA
' alongside an ADODB recordset. The other assembles one multi-row INSERT statement for
' mcpse_bitola in a local string. That statement is built only by appending literal fragments in a
' fixed order, with no parameters or outside input, so its text is the same on every call. The
' routines keep their strings in locals and share no module-level state.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

''' <summary>
''' Every member is declared Private, so only code inside this module can call these routines.
''' </summary>
Module modSgdIxrora

    Private Sub ImportaCaboBitola()
        Dim sql As String = "SELECT * FROM CABO_BITOLA"
        Dim rs As ADODB.Recordset = New ADODB.Recordset

    End Sub
    Private Sub ImportacaoRamal()
        Dim sql As String = ""

        ' Each row carries four values: the constant '674', an attribute code ('A4' or 'A6'), a
        ' two-digit item code and a size description. No column list is given, so the values fill
        ' the table's columns in their declared order, and that order must match this layout.
        sql = "INSERT INTO mcpse_bitola VALUES "
        ' Every fragment except the last ends with a comma, so the concatenation yields one
        ' continuous VALUES list. Decimal commas such as '101,8MCM' sit inside single quotes and
        ' stay part of the description instead of splitting the row.
        sql += "('674','A4','01','1 AWG'),('674','A4','02','2 AWG'),('674','A4','03','anterior até 250 MCM'),('674','A4','04','4 AWG'),"
        sql += "('674','A4','05','4 x 2/0 AWG'),('674','A4','06','6 AWG'),('674','A4','07','4 X 250 MCM'),('674','A4','08','8 AWG'),"
        sql += "('674','A4','09','3 X 500 MCM ou MAIOR'),('674','A4','10','10 AWG'),('674','A4','11','1/0 AWG'),('674','A4','12','2/0 AWG'),"
        sql += "('674','A4','13','3/0 AWG'),('674','A4','14','4/0 AWG'),('674','A4','15','101,8MCM'),('674','A4','17','anterior até 2250 MCM'),"
        ' In a VB literal, each pair of double quotes yields one double quote, so """" puts two
        ' double-quote characters into the SQL text. They fall inside a single-quoted value and
        ' become part of the description rather than ending it.
        sql += "('674','A4','16','anterior até 176,9MCM'),('674','A4','18','8/0 AWG'),('674','A4','19','3X1X185mm²+3/8""""'),"
        sql += "('674','A4','20','anterior até 134,6 MCM'),('674','A4','21','anterior até 266,8 MCM'),('674','A4','22','anterior até 300 MCM'),"
        sql += "('674','A4','23','anterior até 336,4 MCM'),('674','A4','24','anterior até 394,5 MCM'),('674','A4','25','anterior até 397,5 MCM'),"
        sql += "('674','A4','26','anterior até 465,4 MCM'),('674','A4','27','anterior até 477 MCM'),('674','A4','28','anterior até 556,5 MCM'),"
        sql += "('674','A4','29','anterior até 636 MCM'),('674','A4','30','anterior até 715,5 MCM'),('674','A4','31','anterior até 795 MCM'),"
        sql += "('674','A4','32','anterior até 900 MCM'),('674','A4','33','anterior até 954 MCM'),('674','A4','34','anterior até 1113MCM'),"
        sql += "('674','A4','35','anterior até 1272 MCM'),('674','A4','36','1,5 mm²'),('674','A4','37','2,5 mm²'),('674','A4','38','4 mm²'),"
        sql += "('674','A4','39','6 mm²'),('674','A4','40','10 mm²'),('674','A4','41','16 mm²'),('674','A4','42','25 mm²'),('674','A4','43','35 mm²'),"
        sql += "('674','A4','44','50 mm²'),('674','A4','45','70 mm²'),('674','A4','46','95 mm²'),('674','A4','47','120 mm²'),('674','A4','48','150 mm²'),"
        sql += "('674','A4','49','185 mm²'),('674','A4','50','240 mm²'),('674','A4','51','300 mm²'),('674','A4','52','400 mm²'),('674','A4','53','500mm²'),"
        sql += "('674','A4','54','630 mm²'),('674','A4','55','800 mm²'),"
        sql += "('674','A4','56','outras biltolas e/ou composições não especificadas ou especificada no atributo A6'),('674','A4','57','3X1X50mm²+3/8""""'),"
        sql += "('674','A4','58','3X1X70mm²+3/8""""'),('674','A4','59','3X1X120mm²+3/8""""'),('674','A4','60','1X1X10mm²+10mm²'),('674','A4','61','2X1X10mm²mm²+10mm²'),"
        sql += "('674','A4','62','1X1X16mm²+16mm²'),('674','A4','63','2X1X16mm²+16mm²'),('674','A4','64','1X1X25mm²+25mm²'),('674','A4','65','1X1X35mm²+35mm²'),"
        sql += "('674','A4','66','1X1X50mm²+50mm²'),('674','A4','67','2X1X25mm²+25mm²'),('674','A4','68','2X1X35mm²+35mm²'),('674','A4','69','2X1X50mm²+50mm²'),"
        sql += "('674','A4','70','2X1X70mm²+70mm²'),('674','A4','71','3x1x4mm²'),('674','A4','72','3X1X10mm²+10mm²'),('674','A4','73','3X1X16mm²+16mm²'),"
        sql += "('674','A4','74','3X1X25mm²+25mm²'),('674','A4','75','3x1x35mm²'),('674','A4','76','3X1X35mm²+35mm²'),('674','A4','77','3X1X35mm²+70mm²'),"
        sql += "('674','A4','78','3x1x50mm²+35mm²'),('674','A4','79','3X1X50mm²+50mm²'),('674','A4','80','1600 mm²'),('674','A4','81','2000 mm²'),"
        sql += "('674','A4','80','3X1X50mm²+70mm²'),('674','A4','81','3X1X70mm²+50mm²'),('674','A4','82','3x1x70mm²'),('674','A4','83','3X1X70mm²+70mm²'),"
        sql += "('674','A4','84','3X1X95mm²+70mm²'),('674','A4','85','3X1X120mm²+70mm²'),('674','A4','86','3x1x240mm²'),('674','A4','87','3X1X240mm²+120mm²'),"
        sql += "('674','A4','88','3x1x300mm²'),('674','A4','89','3x1x400mm²'),('674','A4','90','3x1x500mm²'),('674','A4','91','4x16mm²'),('674','A4','92','4x35mm²'),"
        sql += "('674','A4','93','4x95mm²'),('674','A4','94','4x120mm²'),('674','A4','95','4x185mm²'),('674','A4','96','TUBO DE ATÉ 1 1/2""""'),"
        ' After the TUBO rows the attribute switches from 'A4' to 'A6' in the middle of this
        ' fragment, and the item codes restart at '01' under the new attribute.
        sql += "('674','A4','97','TUBO DE 2""""'),('674','A4','98','TUBO DE 2 1/2""""'),('674','A4','99','TUBO DE 3"""" OU MAIOR'),('674','A6','01','1x25mm² + 1x25mm².'),"
        sql += "('674','A6','02','3x25mm² + 1x25mm'),('674','A6','03','3x50mm² + 1x35mm²'),('674','A6','04','3x95mm² + 1x50mm'),('674','A6','05','3x240mm² + 1x120mm²'),"
        sql += "('674','A6','06','3X1/0 +1/0 AWG'),('674','A6','07','3X3/0 +3/0 AWG'),('674','A6','08','3X4/0 +4/0 AWG'),('674','A6','09','1X6 +6 AWG'),"
        sql += "('674','A6','10','2X6 + 6 AWG'),('674','A6','11','3X6 +6 AWG'),('674','A6','12','3X4 +4 AWG'),('674','A6','13','3X185 + 120 mm²'),"
        ' This final fragment closes the list with a semicolon instead of a comma. New rows must
        ' go before it, and the preceding fragment must then end with a comma.
        sql += "('674','A6','14','2x 10 mm²'),('674','A6','15','1600 mm²'),('674','A6','16','2000 mm²'),('674','A6','17','2500 mm²');"
    End Sub

    Private Sub ExportaRamal()

    End Sub

End Module
