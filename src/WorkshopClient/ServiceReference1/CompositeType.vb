Namespace Global.WorkshopClient.ServiceReference1

    ''' <summary>
    ''' Data contract of IService.GetDataUsingDataContract. The program sends and receives it but
    ''' reads none of its members, so it declares none.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="CompositeType", [Namespace]:="http://schemas.datacontract.org/2004/07/")> _
    Public Class CompositeType
    End Class

End Namespace
