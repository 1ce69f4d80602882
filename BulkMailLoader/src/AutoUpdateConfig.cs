using System;
using System.Net;
using System.Xml;

namespace QUARITIXAutoUpdater
{
    /// <summary>
    /// Reads the update description that the update server offers (the available version and the
    /// setup file's address and name) and the local file that holds the installed version. Both
    /// files are a root element with one child element for each property.
    /// </summary>
    public class AutoUpdateConfig
    {
        public string AvailableVersion { get; private set; }

        public string AppFileURL { get; private set; }

        public string AppFileName { get; private set; }

        public string AppCurrentVersion { get; private set; }

        /// <summary>
        /// Downloads the update description at url; False when it can't be had or read, or when the
        /// setup file, which the program runs, isn't offered over HTTPS.
        /// </summary>
        public bool LoadConfig(string url)
        {
            try
            {
                XmlElement root;
                using (WebClient client = new WebClient())
                {
                    root = Parse(client.DownloadString(url));
                }
                AvailableVersion = root["AvailableVersion"].InnerText;
                AppFileURL = root["AppFileURL"].InnerText;
                AppFileName = root["AppFileName"].InnerText;
                return new Uri(AppFileURL).Scheme == Uri.UriSchemeHttps;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>Reads the installed version from the file at path; False when it can't be read.</summary>
        public bool LoadLocalConfig(string path)
        {
            try
            {
                AppCurrentVersion = Parse(System.IO.File.ReadAllText(path))["AppCurrentVersion"].InnerText;
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        private static XmlElement Parse(string xml)
        {
            XmlDocument document = new XmlDocument();
            document.XmlResolver = null;
            document.LoadXml(xml);
            return document.DocumentElement;
        }
    }
}
