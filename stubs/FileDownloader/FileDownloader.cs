// Stand-in for Pantheon.Software.Networking.FileDownloader, which can't be had here. Download(url, folder)
// saves the file named by the last part of the URL into the folder through System.Net.WebClient,
// raising DownloadProgressChanged as it goes and DownloadCompleted at the end; the file is complete
// when Download returns, since the caller renames it right after.
using System;
using System.IO;
using System.Net;

namespace Pantheon.Software.Networking
{
    public class FileDownloadProgressChangedEventArgs : EventArgs
    {
        public FileDownloadProgressChangedEventArgs(int progressPercentage) { ProgressPercentage = progressPercentage; }
        public int ProgressPercentage { get; }
    }

    public class FileDownloadCompletedEventArgs : EventArgs
    {
    }

    public class FileDownloader
    {
        public event EventHandler<FileDownloadProgressChangedEventArgs> DownloadProgressChanged;
        public event EventHandler<FileDownloadCompletedEventArgs> DownloadCompleted;

        public void Download(string url, string folder)
        {
            string target = Path.Combine(folder, Path.GetFileName(new Uri(url).LocalPath));
            using (var client = new WebClient())
            using (Stream source = client.OpenRead(url))
            using (FileStream file = File.Create(target))
            {
                long total = -1;
                long.TryParse(client.ResponseHeaders?[HttpResponseHeader.ContentLength], out total);
                var buffer = new byte[81920];
                long done = 0;
                int read, lastPercent = -1;
                while ((read = source.Read(buffer, 0, buffer.Length)) > 0)
                {
                    file.Write(buffer, 0, read);
                    done += read;
                    int percent = total > 0 ? (int)Math.Min(100, done * 100 / total) : 0;
                    if (percent != lastPercent) DownloadProgressChanged?.Invoke(this, new FileDownloadProgressChangedEventArgs(percent));
                    lastPercent = percent;
                }
                if (lastPercent != 100) DownloadProgressChanged?.Invoke(this, new FileDownloadProgressChangedEventArgs(100));
            }
            DownloadCompleted?.Invoke(this, new FileDownloadCompletedEventArgs());
        }
    }
}
