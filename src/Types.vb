Public Enum RepairKind
	Check
	Repair
	Optimize
	Analyze
	DataBase
End Enum

''' <summary>
''' Member names are written verbatim after FLUSH, so renaming one changes the SQL sent;
''' SqlRepository.RunFlush spells out TablesWithReadLock as TABLES WITH READ LOCK.
''' </summary>
Public Enum FlushKind
	Hosts
	Logs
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
