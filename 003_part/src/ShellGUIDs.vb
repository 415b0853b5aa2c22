''' <summary>
''' Holds shell and COM identifiers as shared Guid fields, parsed once when the class is first used,
''' assignable rather than constant.
''' </summary>
Public Class ShellGuids
	Public Shared ShellFolderGuid As New Guid("DF2BC942-3E2D-102A-8B62-00DD0183594E")
	Public Shared MallocGuid As New Guid("00000002-0000-0000-C000-000000000046")
	Public Shared TaskbarListGuid As New Guid("D30C1661-CDAF-11D0-8A3E-00C04FC9E26E")
	Public Shared UnknownGuid As New Guid("00000000-0000-0000-C000-000000000046")
End Class
