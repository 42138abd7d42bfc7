/*
 * Runs the sample programs and checks their behaviour from outside. Console programs are started
 * under Mono through Running and judged by their output. The Windows Forms programs are loaded
 * into this process, and the test closes the form their Main shows. The service tests start the
 * server program first and wait for its ready line. They then call it over net.tcp and HTTP, or
 * start a client process against it. Tests run one at a time, as Running.cs sets, so no two
 * servers contend for the fixed ports.
 */
using System;
using System.Linq;
using System.Reflection;
using System.ServiceModel;
using System.Threading;
using System.Windows.Forms;
using WCFSampleGetCost;
using Xunit;

namespace Tests
{
    public class ProgramTests
    {
        /// <summary>
        /// Line the server is expected to print once per queued message; ReadUntil matches on it.
        /// </summary>
        private const string Message = "HI this is a offline message to the server";

        [Fact]
        public void InterviewQuestionsGreets()
        {
            // Run types the newline, closes input and compares the whole output, so any extra line
            // fails the test.
            Assert.Equal("Hello from Interview Question series\n", Running.Run("InterviewQuestions.exe", "\n"));
        }

        /// <summary>
        /// Runs the program's Main on a thread of its own, closes the main form it opens, and sees Main end.
        /// </summary>
        private static Form CloseMainForm(string assembly)
        {
            MethodInfo main = Assembly.Load(assembly).EntryPoint;
            Exception error = null;
            // An exception on this worker thread would never reach xUnit, so it is kept and
            // checked after the join.
            Thread thread = new Thread(() =>
            {
                try { main.Invoke(null, new object[] { new string[0] }); }
                catch (Exception e) { error = e; }
            });
            // Windows Forms needs a single-threaded apartment, and the state can only be set
            // before Start.
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
            Form form = null;
            // Polls every 100 ms for at most 300 rounds, about 30 s, and gives up early if Main
            // has already returned.
            for (int i = 0; i < 300 && form == null && thread.IsAlive; i++)
            {
                Thread.Sleep(100);
                // OpenForms may hold forms not yet shown; only a visible one counts as the main
                // form.
                form = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Visible);
            }
            Assert.NotNull(form);
            // Controls must be touched from the thread that made them, so Close is marshalled onto
            // Main's thread.
            form.Invoke(new Action(form.Close));
            // Closing the main form should end its message loop and let Main return within 30 s.
            Assert.True(thread.Join(30000), "still running");
            Assert.Null(error);
            return form;
        }

        [Fact]
        public void APICallShowsItsMainFormUntilClosed()
        {
            CloseMainForm("APICall");
        }

        [Fact]
        public void WindowsApplicationXMLShowsFrmWindowsXMLUntilClosed()
        {
            Assert.Equal("FrmWindowsXML", CloseMainForm("WindowsApplicationXML").GetType().Name);
        }

        [Fact]
        public void TestSecureStringPrintsThePasswordItIsGiven()
        {
            // Input is a user name line, then a password line; the password is echoed at the end.
            Assert.EndsWith("Pwd: s3cret\n", Running.Run("TestSecureString.exe", "someone\ns3cret\n"));
            // An empty user name cancels the prompt: nothing follows it.
            Assert.EndsWith("User name: ", Running.Run("TestSecureString.exe", "\n"));
        }

        [Fact]
        public void WorkflowsRunInTheExampleHost()
        {
            // The host prints each type name with a colon before running it; only the last two
            // workflows print a line of their own.
            Assert.Equal("WorkFlow1.MySequential:\nWorkFlow1.Workflow2:\nActivityLibrary1.Workflow1:\nsss\n" +
                "WorkflowLibrary1.Workflow1:\nhey\n", Running.Run("WorkflowHost.exe", ""));
        }

        [Fact]
        public void GetCostAnswersOverNetTcpAndHttp()
        {
            using (Running service = new Running("WCFSampleGetCost.exe"))
            {
                // Calls made before this line appears could find no listener.
                service.ReadUntil("Service Started....");
                ChannelFactory<IServiceGetCost>[] factories = {
                    new ChannelFactory<IServiceGetCost>(new NetTcpBinding(), "net.tcp://localhost:8089/servicemulti"),
                    new ChannelFactory<IServiceGetCost>(new BasicHttpBinding(), "http://localhost:8088/servicemulti") };
                foreach (ChannelFactory<IServiceGetCost> factory in factories)
                {
                    IServiceGetCost client = factory.CreateChannel();
                    // 3 items at 2.5 each give a total of 7.5.
                    productData product = new productData { Qty = 3, costPerProduct = 2.5, strProductName = "X" };
                    Assert.Equal(" The Product Name is X and total cost is 7.5", client.GetTotalCost(product));
                    // A default productData has no name and zero quantity and cost, so the total
                    // is 0.
                    Assert.Equal(" The Product Name is  and total cost is 0", client.GetTotalCost(new productData()));
                    factory.Close();
                }
                // Sends a newline to the waiting service and expects it to exit with code 0 and
                // print nothing more.
                Assert.Equal("", service.Finish("\n"));
            }
        }

        [Fact]
        public void DuplexServiceCallsTheClientBack()
        {
            using (Running services = new Running("Services.exe"))
            {
                // The server prints this only after both hosts are open.
                services.ReadUntil("Services ready");
                // Under Mono the proxy's Close() after Enter blocks and throws, so the client is killed.
                using (Running client = new Running("WFCClientDuplex.exe"))
                    client.ReadUntil(" Called by the server at ");
            }
        }

        [Fact]
        public void MSMQClientSendsTenMessages()
        {
            using (Running services = new Running("Services.exe"))
            {
                services.ReadUntil("Services ready");
                using (Running client = new Running("WCFClientMSMQ.exe"))
                {
                    // Each ReadUntil returns all it read up to the next message line, so the ten
                    // reads are joined in order.
                    string received = string.Concat(Enumerable.Range(0, 10).Select(i => services.ReadUntil(Message)));
                    // Equality proves no other line came between the ten messages.
                    Assert.Equal(string.Concat(Enumerable.Repeat(Message + "\n", 10)), received);
                    // The client must print nothing and exit with code 0.
                    Assert.Equal("", client.Finish("\n"));
                }
            }
        }
    }
}
