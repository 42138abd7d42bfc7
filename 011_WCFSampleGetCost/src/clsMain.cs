/*
 * Self-hosts the cost service from a console on TCP and HTTP base addresses, then answers each
 * call by multiplying quantity by unit price into a text reply.
 */
using System;
using System.ServiceModel;

namespace WCFSampleGetCost
{
    class clsMain
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
       public static void Main()
            {
                Uri baseAddress = new Uri("http://localhost:8088/servicemulti");
                Uri baseAddressTcp = new Uri("net.tcp://localhost:8089/servicemulti");

                ServiceHost selfHost = new ServiceHost(typeof(serviceGetCost), baseAddressTcp, baseAddress);

                selfHost.Open();

                Console.WriteLine("Service Started....");
                // Blocks until Enter is pressed; the host is never closed, so it stays up until
                // the process exits.
                Console.ReadLine();                    

        }
    }
    public class serviceGetCost : IServiceGetCost
    {
        public string GetTotalCost(productData objProductData)
        {
            double ttlCost = 0;
            // For example, Qty 3 at 2.5 gives 7.5.
            ttlCost = objProductData.Qty * objProductData.costPerProduct;
            return " The Product Name is " + objProductData.strProductName + " and total cost is " + ttlCost.ToString();

        }
    }
}
