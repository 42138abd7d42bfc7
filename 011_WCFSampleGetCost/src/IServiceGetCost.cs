using System.ServiceModel;
using System.Runtime.Serialization;

namespace WCFSampleGetCost
{
    [ServiceContract]    
    public interface IServiceGetCost
    {
        /// <summary>
        /// Only members with this attribute are exposed to clients.
        /// </summary>
        [OperationContract]
        string GetTotalCost(productData objProductData);
    }

    /// <summary>
    /// As a struct, a missing argument still yields zeroed Qty and cost, with a null name.
    /// </summary>
    [DataContract]
   public  struct productData
    {
        [DataMember]        
        public int Qty;
        [DataMember]
        public string strProductName;
        [DataMember]
        public double costPerProduct;
    }
}
