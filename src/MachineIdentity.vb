''' <summary>
''' Builds a machine identifier through the native MachineID.dll. BuildMachineId passes two resource
''' strings to MID_R, selects drives and MAC address but not the CPU as hardware sources, sets a
''' separator, and then reads the resulting ID.
''' </summary>
Module MachineIdentity

	' Get Machine ID
	Declare Sub MidR Lib "MachineID.dll" Alias "MID_R" (ByRef hardware As String, ByRef mode As String)
	Declare Sub SetHardware Lib "MachineID.dll" Alias "SetHardware" (ByVal cpu As Boolean, ByVal drives As Boolean, ByVal MACAddress As Boolean)
	Declare Function GetMachineID Lib "MachineID.dll" Alias "GetMachineID" () As String
	Declare Sub UserExtraInfo Lib "MachineID.dll" Alias "UserExtraInfo" (ByRef info As String)
	Declare Sub SetSeparator Lib "MachineID.dll" Alias "SetSeparator" (ByRef [char] As String)
	Declare Function IsVirtualMachine Lib "MachineID.dll" Alias "IsVirtualMachine" () As Boolean


	Function BuildMachineId() As String

		Dim machineId As String = String.Empty

		MidR(StringResources.GetString(587012527), StringResources.GetString(587012482))
		SetHardware(False, True, True)
		SetSeparator(StringResources.GetString(587011829))
		' The ID is read only after the hardware selection and separator are set above, so it is
		' built with those settings.
		machineId = GetMachineID()

		Return machineId
	End Function

End Module
