Imports System.Management

''' <summary>
''' Reads hardware identifiers through WMI, with fixed fallback strings and numbers when nothing can
''' be read.
''' </summary>
Public Class Serialwin32

#Region " Retorna o valor numerico do serial da máquina CPU "
    ''' <summary>
    ''' The CPU id is parsed as hex. If parsing fails, the initial default is kept.
    ''' </summary>
    Public Shared Function NumeroSerialCPU() As Decimal
        Dim res As Decimal = 211112
        Try
            res = CDec("&H" & GetSerialCPU())
        Catch ex As Exception
        End Try
        Return res
    End Function
#End Region 'Valor serial da máquina
#Region " Obtêm serial da CPU "
    ''' <summary>
    ''' Returns the first non-empty ProcessorId among the Win32_Processor instances, or the fixed
    ''' fallback when none is found.
    ''' </summary>
    Public Shared Function GetSerialCPU() As String
        On Error Resume Next
        Dim serial As New ManagementClass("Win32_Processor")
        Dim instanceCollection As ManagementObjectCollection
        Dim instance As ManagementObject
        GetSerialCPU = String.Empty


        instanceCollection = serial.GetInstances()
        For Each instance In instanceCollection
            If GetSerialCPU = String.Empty Then
                GetSerialCPU = instance.Properties("ProcessorId").Value.ToString.Trim
                If GetSerialCPU <> String.Empty Then Exit For
            End If
        Next
        If GetSerialCPU = String.Empty Then GetSerialCPU = "338A8" 'default CPU
    End Function
#End Region 'serial da CPU

#Region " Retorna o valor numerico do serial do disco logico "
    ''' <summary>
    ''' Same as NumeroSerialCPU, but for the logical volume serial.
    ''' </summary>
    Public Shared Function NumeroSerialHD() As Decimal
        Dim res As Decimal = 122221
        Try
            res = CDec("&H" & GetSerialHDLogico())
        Catch ex As Exception
        End Try
        Return res
    End Function
#End Region 'Valor serial disco logico
#Region " Obtêm serial do disco rígido parte logica"
    ''' <summary>
    ''' Takes the first logical disk with a non-empty VolumeSerialNumber. An exception during
    ''' enumeration ends the search with whatever was found so far; after that the code falls back
    ''' to SerialHD.DriveSerial in hex, and then to a fixed string.
    ''' </summary>
    Public Shared Function GetSerialHDLogico() As String
        GetSerialHDLogico = String.Empty
        Dim serial As ManagementClass
        Dim InstanceCollection As ManagementObjectCollection
        Dim instance As ManagementObject

        Try
            serial = New ManagementClass("Win32_LogicalDisk")
            InstanceCollection = serial.GetInstances()
            For Each instance In InstanceCollection
                GetSerialHDLogico = instance.Properties("VolumeSerialNumber").Value.ToString.Trim
                If GetSerialHDLogico <> String.Empty Then Exit For
            Next
        Catch ex As Exception
        End Try
        If GetSerialHDLogico = String.Empty Then
            Try
                GetSerialHDLogico = Hex(SerialHD.DriveSerial(""))
                GetSerialHDLogico = GetSerialHDLogico.Trim
            Catch ex As Exception
            End Try
        End If
        If GetSerialHDLogico = String.Empty Then GetSerialHDLogico = "1DD6D" 'serial arbitrario
    End Function
#End Region

#Region " Obtêm serial do disco rígido parte física "
    'Fica a modo de cultura pois a leitura fisica necessita de dll win32
    Public Shared Function GetSerialHDFisico() As String
        GetSerialHDFisico = String.Empty
        Dim serial As ManagementClass
        Dim instanceCollection As ManagementObjectCollection
        Dim instance As ManagementObject

        Try
            serial = New ManagementClass("Win32_PhysicalMedia")
            instanceCollection = serial.GetInstances()
            For Each instance In instanceCollection
                GetSerialHDFisico = instance.Properties("SerialNumber").Value.ToString()
                If GetSerialHDFisico <> String.Empty Then Exit For
            Next
        Catch ex As Exception
        End Try
        GetSerialHDFisico = GetSerialHDFisico.Trim
        If GetSerialHDFisico = String.Empty Then GetSerialHDFisico = GetSerialHDLogico()
    End Function
#End Region
End Class
