using System.ServiceModel;

[ServiceContract]
public interface InterfaceMSMQ
{
    /// <summary>
    /// One-way: a queued message gets no reply.
    /// </summary>
    [OperationContract(IsOneWay = true)]
    void sendMessage(string message);
}

public class InterfaceMSMQProxy : ClientBase<InterfaceMSMQ>, InterfaceMSMQ
{
    /// <summary>
    /// Endpoint settings come from the application configuration file.
    /// </summary>
    public InterfaceMSMQProxy()
    {
    }

    public void sendMessage(string message)
    {
        base.Channel.sendMessage(message);
    }
}
