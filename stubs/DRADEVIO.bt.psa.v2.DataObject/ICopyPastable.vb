' Stand-in for ICopyPastable of the maker's older v2 DataObject assembly, which cannot be had.
' It holds only the members that this library implements.
Public Interface ICopyPastable
    Inherits System.ICloneable, System.Runtime.Serialization.ISerializable

    Function VersionKey() As String
    Function DataCount() As Integer
End Interface
