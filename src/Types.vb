Public Enum RepairKind
	[Check]
	Repair
	Optimize
	Analyze
End Enum

''' <summary>
''' Member names are written verbatim after FLUSH, so renaming one changes the SQL sent.
''' </summary>
Public Enum FlushKind
	Hosts
	[Logs]
	Privileges
	Tables
	TablesWithReadLock
	Status
End Enum

Public Enum ComboBoxSetting
	Database
	Options_Check
	Options_Repair
	Options_None
End Enum
