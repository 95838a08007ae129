' Declares the form's controls and the class-level state its handlers share. That state includes
' many scalar working fields, a block of arrays whose upper bound is 3001 so that they accept
' indices 0 through 3001, a two-dimensional string table, and fixed numeric constants from which
' e2, n, n2 and n3 derive. Only construction and disposal run code here. The constructor must
' build the controls before anything reads them, and Dispose releases the component container.
' Because the class is partial, every field is visible to all parts of Form1 and lives as long as
' the form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim B2 As Double
    Dim B3 As Double
    Dim B7 As Double
    Dim C7 As String
    Dim F7 As Double
    Dim F9 As Double
    Dim F11 As Double
    Dim F13 As Double
    Dim E16 As Double
    Dim F16 As Double
    Dim G16 As Double
    Dim H16 As Double
    Dim I16 As Double
    Dim E19 As Double
    Dim F19 As Double
    Dim E22 As Double
    Dim F22 As Double
    Dim G22 As Double
    Dim H22 As Double
    Dim E25 As Double
    Dim E28 As Double
    Dim F28 As Double
    Dim H28 As Double
    Dim I28 As Double
    Dim J28 As Double
    Dim E31 As Double
    Dim F31 As Double
    Dim G31 As Double
    Dim H31 As Double
    Dim I31 As Double
    Dim J31 As Double
    Dim E34 As Double
    Dim F34 As Double
    Dim H34 As Double
    Dim I34 As Double
    Dim UTMref As String
    Dim res_count As Double
    ''' <summary>
    ''' Visual Basic array bounds are upper indices, so each array declared with 3001 holds 3002
    ''' elements, 0 to 3001; indexing 3002 throws IndexOutOfRangeException.
    ''' </summary>
    Dim LAT_DEG(3001) As Double
    Dim LON_DEG(3001) As Double
    Dim LAT_FRAC(3001) As Double
    Dim LON_FRAC(3001) As Double
    Dim LAT_DP As Double
    Dim LON_DP As Double
    Dim fix_flag As Integer
    Dim avg_temp As Double
    Dim avg_baro As Double
    Dim avg_dopc As Double
    Dim avg_domg As Double
    Dim avg_ec As Double
    Dim avg_res As Double
    Dim avg_tds As Double
    Dim avg_sal As Double
    Dim avg_ssg As Double

    ''' <summary>
    ''' These arrays have the same upper bound as the position arrays above, so any index valid for
    ''' one is valid for all of them.
    ''' </summary>
    Dim temp(3001) As Double
    Dim turb(3001) As Double
    Dim baro(3001) As Double
    Dim ph(3001) As Double
    Dim dox_mg(3001) As Double
    Dim dox_pc(3001) As Double
    Dim sal(3001) As Double
    Dim ssg(3001) As Double
    Dim orp(3001) As Double
    Dim mv(3001) As Double
    Dim ec(3001) As Double
    Dim res(3001) As Double
    Dim tds(3001) As Double

    Dim temp_high As Integer
    Dim temp_low As Integer
    Dim baro_high As Integer
    Dim baro_low As Integer
    Dim do_mg_high As Integer
    Dim do_mg_low As Integer
    Dim do_pc_high As Integer
    Dim do_pc_low As Integer
    Dim ec_high As Integer
    Dim ec_low As Integer
    Dim res_high As Integer
    Dim res_low As Integer
    Dim tds_high As Integer
    Dim tds_low As Integer
    Dim sal_high As Integer
    Dim sal_low As Integer
    Dim ssg_high As Integer
    Dim ssg_low As Integer

    Dim badge As Integer
    Dim total_records As Integer

    Dim METER_VER As Integer
    ''' <summary>
    ''' This array has the same 0 to 3001 range as the numeric arrays, but its elements are strings
    ''' that start as Nothing until assigned.
    ''' </summary>
    Dim PROBE_VER(3001) As String
    Dim TOTAL_MEM As Integer
    Dim SENT_LENGTH As Integer
    Dim Decade As String
    Dim sp As String
    Dim com_port As Integer
    Dim temp_record As Integer
    Dim text_out As String
    Dim text_in As String
    Dim CharX As String
    Dim CharY As String
    Dim xx As Single
    Dim yy As Single
    Dim Fx As Single
    Dim Fy As Single
    Dim Pos_format As String
    Dim Maxrecord As Single
    Dim Max_d4 As String
    Dim Max_d3 As String
    Dim Max_d2 As String
    Dim Max_d1 As String
    Dim Year As String
    Dim Day As String
    Dim Month As String
    Dim Temp1 As Double
    Dim Temp2 As Double
    Dim Temp3 As Double
    Dim Record As Single
    Dim Digilat(3001) As Double    'Position in decimal degrees with fractions
    Dim Digilon(3001) As Double   'Position in decimal degrees with fractions
    ''' <summary>
    ''' Lat holds 9 elements (0 to 8) and Lon holds 10 (0 to 9), one slot more than the latitude
    ''' buffer.
    ''' </summary>
    Dim Lat(8) As Single            'Spare variables for parsing the lat/long
    Dim Lon(9) As Single            'Spare variables for parsing the lat/long
    Dim Lathemi As String           'Latitude hemisphere
    Dim Lonhemi As String           'Longitude hemisphere
    ''' <summary>
    ''' This table has 3002 rows by 107 columns (0 to 3001, 0 to 106), about 321,000 string slots
    ''' allocated with the form. Its row bound matches the arrays above, so a row index can be
    ''' shared with them.
    ''' </summary>
    Dim Data(3001, 106) As String

    '###############################################################################################################################################
    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates and wires the child
        ' controls; until that call returns, every WithEvents control field is still Nothing.
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit Dispose, when disposing is True, and only if
        ' the container was created; finalization passes False and leaves them alone. Base Dispose
        ' then runs in either case so the form's own resources are released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets handler methods attach through Handles clauses, and assigning a different
    ''' control to one of these fields moves those handlers onto it.
    ''' </summary>
    Friend WithEvents English_Button As System.Windows.Forms.RadioButton
    Friend WithEvents German_Button As System.Windows.Forms.RadioButton
    Friend WithEvents French_Button As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label

    Friend WithEvents DOmG_Checkbox As System.Windows.Forms.CheckBox
    Friend WithEvents DOmG_Box As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents UTM_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UTM_BOX As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

    '-----------------------------------------------------------------------------------
    Dim M As Double
    Dim P As Double
    Dim sum As Double
    Dim diff As Double

    Dim LAMBDA0 As Double
    Dim PHI0 As Double
    Dim E0 As Double
    Dim N0 As Double
    Dim x1 As Double
    Dim y1 As Double
    Dim x2 As Double
    Dim y2 As Double
    Dim xS2 As String
    Dim yS2 As String
    Dim x As Double
    Dim y As Double
    Dim old_phi As Double
    Dim phi As Double
    Dim nu As Double
    Dim rho As Double
    Dim eta2 As Double

    Const A As Double = 6375836.6448
    Const B As Double = 6354369.181351548
    Const e2 As Double = 0.006722670021691496 '(A ^ 2 - B ^ 2) / (A ^ 2)
    ''' <summary>
    ''' n equals (A − B)/(A + B), that is 21467.4634 / 12730205.8262 ≈ 0.00168634, and n2 and n3 are
    ''' its square and cube (≈ 2.84374E-06 and 4.79552E-09), stored precomputed.
    ''' </summary>
    Const n As Double = 0.0016863406406478845
    Const n2 As Double = 2.8437447563007176E-06
    Const n3 As Double = 4.7955223541792146E-09
    Const PI As Double = 3.14159265359

    Dim Latitude As Double
    Dim Longitude As Double
    Dim Gridnorth As Double
    Dim Grideast As Double
    Dim Gridref As String

    Dim I(7) As Double
    ''' <summary>
    ''' This table holds 11 × 8 strings indexed 0 to 10 and 0 to 7, since both bounds are inclusive
    ''' upper indices.
    ''' </summary>
    Dim NatGridCodes(10, 7) As String

    Dim Filesaved As Integer
    Dim Filename As String
End Class
