Imports System.Text
''' <summary>
''' Company identity, settings loading, currencies, taxes and document counters; other files
''' name this module when they qualify these members (ModMain.RifEmpresa, ModMain.DevMonedaSTR...).
''' </summary>
Partial Public Module ModMain
    Public RifEmpresa As New StringBuilder
    Public NombreEmpresa As New StringBuilder
    Public IDpais As New StringBuilder
    Public IVApais As New StringBuilder
End Module
