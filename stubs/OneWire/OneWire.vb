' STAND-IN for the 1-Wire USB adapters and Hygrochron sensors (a device that can't be had here).
' It holds only the com.dalsemi.onewire and java.util members that MoistRoom2 calls. The devices
' come from a text file named by the ONEWIRE_DEVICES environment variable (default
' onewire-devices.txt in the current folder), read afresh on every call, one device a line:
'   PORT ADDRESS CELSIUS HUMIDITY      e.g.  USB1 6A00000012345641 21.5 62.0
' The address is 16 hex digits whose last two are the family code; 41 is a Hygrochron.
Imports System.Globalization
Imports System.IO

Namespace java.util
    Public Interface Enumeration
        Function hasMoreElements() As Boolean
        Function nextElement() As Object
    End Interface

    Friend Class ListEnumeration
        Implements Enumeration
        Private ReadOnly items As IList
        Private index As Integer

        Public Sub New(ByVal items As IList)
            Me.items = items
        End Sub

        Public Function hasMoreElements() As Boolean Implements Enumeration.hasMoreElements
            Return index < items.Count
        End Function

        ''' <summary>
        ''' Reading past the end throws ArgumentOutOfRangeException in this stub, where Java's
        ''' Enumeration throws NoSuchElementException.
        ''' </summary>
        Public Function nextElement() As Object Implements Enumeration.nextElement
            index += 1
            Return items(index - 1)
        End Function
    End Class
End Namespace

Namespace com.dalsemi.onewire
    Public Class OneWireException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public NotInheritable Class OneWireAccessProvider
        ' Gives the adapter on a port, failing when the devices file lists nothing on that port.
        Public Shared Function getAdapter(ByVal adapterName As String, ByVal portName As String) As adapter.DSPortAdapter
            ' The adapter name is ignored in this stub, and only the port is checked against the
            ' file. The real getAdapter fails on an adapter name it does not know.
            If DeviceFile.Lines().Find(Function(l) l.Port = portName) Is Nothing Then
                Throw New OneWireException("No adapter " & adapterName & " found on port " & portName)
            End If
            Return New adapter.DSPortAdapter(adapterName, portName)
        End Function
    End Class

    ' One line of the devices file.
    Friend Class DeviceLine
        Public Port, Address As String
        Public Celsius, Humidity As Double
    End Class

    Friend Module DeviceFile
        Public Function Lines() As List(Of DeviceLine)
            Dim path As String = Environment.GetEnvironmentVariable("ONEWIRE_DEVICES")
            If String.IsNullOrEmpty(path) Then path = "onewire-devices.txt"
            Dim result As New List(Of DeviceLine)
            If Not File.Exists(path) Then Return result
            For Each text As String In File.ReadAllLines(path)
                Dim parts() As String = text.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If parts.Length < 4 Then Continue For
                result.Add(New DeviceLine With {.Port = parts(0), .Address = parts(1).ToUpperInvariant(),
                    .Celsius = Double.Parse(parts(2), CultureInfo.InvariantCulture),
                    .Humidity = Double.Parse(parts(3), CultureInfo.InvariantCulture)})
            Next
            Return result
        End Function

        Public Function Find(ByVal port As String, ByVal address As String) As DeviceLine
            Return Lines().Find(Function(l) l.Port = port AndAlso l.Address = address)
        End Function
    End Module
End Namespace

Namespace com.dalsemi.onewire.adapter
    Public Class DSPortAdapter
        Public Const SPEED_REGULAR As Integer = 0
        Private ReadOnly adapterName, portName As String

        Public Sub New(ByVal adapterName As String, ByVal portName As String)
            Me.adapterName = adapterName
            Me.portName = portName
        End Sub

        Public Function getAdapterName() As String
            Return adapterName
        End Function

        Public Function getPortName() As String
            Return portName
        End Function

        Public Function getAllDeviceContainers() As java.util.Enumeration
            Dim found As New List(Of container.OneWireContainer)
            For Each line In DeviceFile.Lines()
                If line.Port = portName Then found.Add(MakeContainer(line.Address))
            Next
            Return New java.util.ListEnumeration(found)
        End Function

        ' The text may be a whole list entry, "ADDRESS {DS9490} [USB1]": the address is its start.
        Public Function getDeviceContainer(ByVal address As String) As container.OneWireContainer
            Dim addr As String = address.Trim().Split(" "c)(0).ToUpperInvariant()
            If DeviceFile.Find(portName, addr) Is Nothing Then
                Throw New OneWireException("Device " & addr & " not found on " & portName)
            End If
            Return MakeContainer(addr)
        End Function

        Private Function MakeContainer(ByVal address As String) As container.OneWireContainer
            If address.EndsWith("41") Then Return New container.OneWireContainer41(Me, address)
            Return New container.OneWireContainer(Me, address)
        End Function

        ''' <summary>
        ''' These do nothing in this stub. In the real adapter, beginExclusive and endExclusive take
        ''' and release exclusive use of the port, freePort releases it, and the search and speed
        ''' calls change how the bus is searched and driven.
        ''' </summary>
        Public Sub beginExclusive(ByVal blocking As Boolean)
        End Sub

        Public Sub endExclusive()
        End Sub

        Public Sub freePort()
        End Sub

        Public Sub setSearchAllDevices()
        End Sub

        Public Sub targetAllFamilies()
        End Sub

        Public Sub setSpeed(ByVal speed As Integer)
        End Sub
    End Class
End Namespace

Namespace com.dalsemi.onewire.container
    Public Interface ClockContainer
    End Interface

    Public Interface OneWireSensor
        Function readDevice() As SByte()
    End Interface

    Public Class OneWireContainer
        Protected ReadOnly adapter As com.dalsemi.onewire.adapter.DSPortAdapter
        Protected ReadOnly address As String

        Public Sub New(ByVal adapter As com.dalsemi.onewire.adapter.DSPortAdapter, ByVal address As String)
            Me.adapter = adapter
            Me.address = address
        End Sub

        Public Function getAddressAsString() As String
            Return address
        End Function
    End Class

    ' Hygrochron: temperature in deg C and relative humidity in %, carried in the state bytes as
    ' two little-endian 32-bit integers of hundredths.
    Public Class OneWireContainer41
        Inherits OneWireContainer
        Implements ClockContainer, OneWireSensor

        Public Sub New(ByVal adapter As com.dalsemi.onewire.adapter.DSPortAdapter, ByVal address As String)
            MyBase.New(adapter, address)
        End Sub

        ''' <summary>
        ''' The state comes from the file, not device memory. Values are rounded to hundredths, so
        ''' 21.456 in the file reads back as 21.46.
        ''' </summary>
        Public Function readDevice() As SByte() Implements OneWireSensor.readDevice
            Dim line = com.dalsemi.onewire.DeviceFile.Find(adapter.getPortName(), address)
            If line Is Nothing Then Throw New com.dalsemi.onewire.OneWireException("Device " & address & " does not answer")
            Dim bytes(32) As SByte
            Store(bytes, 0, line.Celsius)
            Store(bytes, 4, line.Humidity)
            Return bytes
        End Function

        ''' <summary>
        ''' Empty in this stub. The real call starts a conversion on the device; here readDevice
        ''' already holds the file's values.
        ''' </summary>
        Public Sub doTemperatureConvert(ByVal state() As SByte)
        End Sub

        Public Function getTemperature(ByVal state() As SByte) As Double
            Return Load(state, 0)
        End Function

        Public Function getHumidity(ByVal state() As SByte) As Double
            Return Load(state, 4)
        End Function

        Private Shared Sub Store(ByVal state() As SByte, ByVal offset As Integer, ByVal value As Double)
            Buffer.BlockCopy(BitConverter.GetBytes(CInt(Math.Round(value * 100))), 0, state, offset, 4)
        End Sub

        Private Shared Function Load(ByVal state() As SByte, ByVal offset As Integer) As Double
            Dim raw(3) As Byte
            Buffer.BlockCopy(state, offset, raw, 0, 4)
            Return BitConverter.ToInt32(raw, 0) / 100.0
        End Function
    End Class
End Namespace
