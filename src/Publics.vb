' Declares program-wide state shared by the forms and routines: fixed-size public arrays and
' scalars, plus an en-US culture for number text. Nothing here sets the arrays beyond their
' default values.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System

Public Module Publics

    Public FormMode As Integer, OperationMode As Integer, NoOfLight As Integer
    ''' <summary>
    ''' Bounds are upper limits, so (3) gives four slots 0 to 3 and (12) gives thirteen.
    ''' </summary>
    Public MelvizaType(3) As Integer, MeltId(3) As Integer, MeltNoOf As Integer
    Public MeltChr(3) As String, MeltChrs(12) As String, MeltEq(12) As String
    Public MeltMin(12) As Single, MeltMax(12) As Single
    Public MeltXMin(12) As Double, MeltXMax(12) As Double
    Public MeltTerms(12, 13) As Double
    Public WaveLen(3) As Single, MelvizaTemp(3) As Single
    Public LightVal(50) As Single, LightName(50) As String, LightLet(50) As String
    Public N20(3) As Single, np(3) As Single
    Public Alpha(3) As Single, Beta(3) As Single, nsi20(3) As Single, nsit(3) As Single
    Public UDSName(50) As String, UDSTerm(50, 5) As Single
    Public UDSFormat(50) As String
    Public UDSStandard(50) As Integer
    Public UDSRImin(50) As Single, UDSRImax(50) As Single
    Public UDSMin(50) As Single, UDSMax(50) As Single
    Public UDSTempMin As Single, UDSTempMax As Single
    Public UDSMaxAvailable As Integer, UDSAvailable As Integer, UDSSelected As Integer
    Public UDTCTable(9) As Single, UDTCName As String, UDTCTemp As Single
    Public AlterMelviza As Integer, MelvizaTempComp As Integer
    Public DispMode As Integer, DispScale As Single, DispFormat As String
    ''' <summary>
    ''' uknumformat fixes '.' as the decimal separator, so numbers formatted or parsed with it do
    ''' not depend on the machine's regional settings.
    ''' </summary>
    Public MeltLetter(3) As String, uknumformat As New System.Globalization.CultureInfo("en-US")

    ''' <summary>
    ''' The modes that OperationMode holds, equal to the tab indexes of the main form.
    ''' </summary>
    Public Enum OperationModes
        DirectReading = 0
        HighAccuracy = 1
        Dispersion = 2
    End Enum

End Module
