// Helper of EthernetLaserTests, run on FiberView's side of the network namespaces that the test
// makes: MINETRO's UDP search, then a connect to the address in the first argument. Prints the
// search results, then the laser name from the reply to the request that the connect sends.
using System;
using System.Text;
using System.Threading;

namespace EthernetProbe
{
    static class Program
    {
        static void Main(string[] args)
        {
            var search = new MINETRO.MINETRO();
            search.SearchForLasersViaUDP(1, 9003);
            Thread.Sleep(1000);
            Console.WriteLine(search.EthernetLaserSearchResults);
            search.CloseEthernetConnection();

            var port = new MINETRO.MINETRO();
            var named = new ManualResetEvent(false);
            string name = "";
            port.LaserRxData += data =>
            {
                if (data.Length > 20 && data[1] == 0x21)
                {
                    name = Encoding.ASCII.GetString(data, 5, 16).TrimEnd('\0');
                    named.Set();
                }
            };
            port.EthernetIPAddress = args[0];
            port.StartEthernetConnection(1);
            named.WaitOne(5000);
            Console.WriteLine(name);
            Environment.Exit(0);
        }
    }
}
