' Wraps an ArrayList whose XML serialization treats each item as ProcessClass.
Imports System.Collections
Imports System.Xml.Serialization

<Serializable()> _
Public Class ProcessesClass

    <XmlArrayItem(GetType(ProcessClass))> Public ArrayProcesses As ArrayList = New ArrayList

End Class
