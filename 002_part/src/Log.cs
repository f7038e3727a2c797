/*
 * Appends timestamped lines to a UTF-8 text file in the application's base directory, and deletes
 * that file. Both methods swallow every exception, so a logging failure never reaches the caller.
 */
using System;
using System.IO;
using System.Text;

internal class Log
{
    private static string _localLogFile = "AlveviaLog.txt";

    public static void AddEntry(string line)
    {
        try
        {
            string sDirFullPath = AppDomain.CurrentDomain.BaseDirectory;
            string sFileName = Path.Combine(sDirFullPath, _localLogFile);
            
            // The true argument appends, and the file is reopened and closed for each entry.
            using (StreamWriter sw = new StreamWriter(sFileName, true, Encoding.UTF8))
            {
                sw.WriteLine(String.Format("time: {0} - {1}", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fffff"),line));
            }
        }
        catch (Exception)
        {
            return;
        }
    }

    public static void deleteLog()
    {
        try
        {
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, _localLogFile));
        }
        catch { }
    }
}
