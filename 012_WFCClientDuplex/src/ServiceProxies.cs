/*
 * Defines a WCF duplex contract in which the client sends a one-way doHugeTask message and the
 * service later answers with a one-way Completed message on the callback contract. The proxy
 * derives from DuplexClientBase, so every constructor takes an InstanceContext that holds the
 * object receiving Completed. Calls go out through the base channel.
 */
using System;
using System.ServiceModel;
using System.ServiceModel.Channels;

[ServiceContract(Namespace = "http://WCFSampleDuplex",
    CallbackContract = typeof(InterfaceDuplexCallback))]
public interface InterfaceDuplex
{
    /// <summary>
    /// Being one-way, this call returns without waiting for the service, so completion is signalled
    /// only through the callback.
    /// </summary>
    [OperationContract(IsOneWay = true, Action=
        "http://WCFSampleDuplex/InterfaceDuplex/doHugeTask")]
    void doHugeTask();
}

public interface InterfaceDuplexCallback
{
    [OperationContract(IsOneWay = true,
        Action = "http://WCFSampleDuplex/InterfaceDuplex/Completed")]
    void Completed();
}
public class InterfaceDuplexProxy : DuplexClientBase<InterfaceDuplex>, InterfaceDuplex
{
    public InterfaceDuplexProxy(InstanceContext inputInstance)
        : base(inputInstance)
    {
    }

    public InterfaceDuplexProxy(InstanceContext inputInstance, string endpointConfigurationName)
        : base(inputInstance, endpointConfigurationName)
    {
    }

    public InterfaceDuplexProxy(InstanceContext inputInstance, string endpointConfigurationName, string remoteAddress)
        : base(inputInstance, endpointConfigurationName, remoteAddress)
    {
    }

    public InterfaceDuplexProxy(InstanceContext inputInstance, string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress)
        : base(inputInstance, endpointConfigurationName, remoteAddress)
    {
    }

    public InterfaceDuplexProxy(InstanceContext inputInstance, Binding binding, EndpointAddress remoteAddress)
        : base(inputInstance, binding, remoteAddress)
    {
    }

    public void doHugeTask()
    {
        // Forwards the call through the duplex channel created by the base class.
        base.Channel.doHugeTask();
    }
}
