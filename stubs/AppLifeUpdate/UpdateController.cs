// Stand-in for Kjs.AppLife.Update.Controller.UpdateController, which can't be had here. UpdateInteractive
// reads the latest version number from "version.txt" at UpdateLocation (ftp, http or file), compares it
// with the running program's version and tells the user what it found, or that the location can't be
// reached. It downloads and installs nothing; the update server is not rebuilt. The environment
// variable UPDATECONTROLLER_LOCATION, when set, replaces UpdateLocation (runs and tests point it at
// 127.0.0.1 or a local folder).
using System;
using System.ComponentModel;
using System.IO;
using System.Net;
using System.Reflection;
using System.Windows.Forms;

namespace Kjs.AppLife.Update.Controller
{
    public class UpdateController : Component
    {
        public UpdateController() { }
        public UpdateController(IContainer container) { container?.Add(this); }

        public Guid ApplicationId { get; set; }
        public string PublicKeyToken { get; set; }
        public string UpdateLocation { get; set; }
        public bool UseHostAssemblyVersion { get; set; }
        public bool BypassProxyOnLocal { get; set; }

        public void UpdateInteractive(IWin32Window owner)
        {
            string location = Environment.GetEnvironmentVariable("UPDATECONTROLLER_LOCATION");
            if (string.IsNullOrEmpty(location)) location = UpdateLocation;
            Version current = (Assembly.GetEntryAssembly() ?? Assembly.GetExecutingAssembly()).GetName().Version;
            string text;
            try
            {
                WebRequest request = WebRequest.Create(location.TrimEnd('/') + "/version.txt");
                request.Timeout = 15000;
                if (request.Proxy is WebProxy proxy) proxy.BypassProxyOnLocal = BypassProxyOnLocal;
                using (WebResponse response = request.GetResponse())
                using (var reader = new StreamReader(response.GetResponseStream()))
                {
                    Version latest = Version.Parse(reader.ReadLine().Trim());
                    text = latest > current
                        ? "Version " + latest + " is available (this is version " + current + "). Nothing has been installed."
                        : "No update found: version " + current + " is the latest.";
                }
            }
            catch (Exception ex)
            {
                text = "The update location " + location + " can't be reached: " + ex.Message;
            }
            MessageBox.Show(owner, text, "Check For Updates");
        }
    }
}
