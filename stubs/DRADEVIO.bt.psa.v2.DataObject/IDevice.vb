' Stand-in for IDevice of the maker's older v2 DataObject assembly, which cannot be had.
' It holds only the members that this library implements.
Public Interface IDevice
    Inherits System.ICloneable

    Property ModelName() As String
    Property HostAddress() As String
    Property SysObjectId() As String
    Property SysName() As String
    Property FWVersion() As String
End Interface
