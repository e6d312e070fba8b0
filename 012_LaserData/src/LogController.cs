/*
 * Runs file writes on BackgroundWorker threads, reads text files synchronously, and collects write
 * failures for later logging. Each WriteTextToFile overload packs a FileInfo and starts a new
 * worker. bckGrndWorker_DoWork creates the directory if needed, writes either bytes or text, and
 * hands back an IOCommand. bckGrndWorker_RunWorkerCompleted turns any non-success result into one
 * entry in errorList, which logErrors later writes out through the same asynchronous path. Reads
 * return their IOCommand straight to the caller and never touch errorList.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.IO;
using System.ComponentModel;
using System.Reflection;

namespace LaserData
{
    public class LogController
    {
       /// <summary>
       /// Carries one write request to a worker as its argument; inside LogController this name
       /// hides System.IO.FileInfo.
       /// </summary>
       public struct FileInfo
        {
            public string path;
            public string data;
            public List<byte> list;
            public bool replaceFile;

            public FileInfo(string path, string data, List<byte> list, bool replaceFile)
            {
                this.path = path;
                this.data = data;
                this.list = list;
                this.replaceFile = replaceFile;
            }
        }
        public enum IOResult
        {
            success,
            Failed,
            FileNotFound,
            DirectoryNotFound,
            Error
        }
        /// <summary>
        /// Outcome of one operation; Errors must be a live list before ErrorReport is called,
        /// because ErrorReport adds to it directly.
        /// </summary>
        public struct IOCommand
        {
            public IOResult ioresult;
            public List<string> Errors;
        }
       /// <summary>
       /// Holds each started worker until its DoWork succeeds and removes it, so workers whose
       /// write failed stay in the list.
       /// </summary>
       private List<BackgroundWorker> listBGWorkers = new List<BackgroundWorker>();
        /// <summary>
        /// One string per failed write, built in bckGrndWorker_RunWorkerCompleted; only clearErros
        /// empties it.
        /// </summary>
        private List<string> errorList = new List<string>();

        /// <summary>
        /// Returns before the write happens. With an empty data string, replaceFile true truncates
        /// the file through WriteAllBytes, while replaceFile false appends nothing but still
        /// creates the file if it is absent.
        /// </summary>
        public void WriteTextToFile(string fileAndPath, string data, bool replaceFile)
        {
            BackgroundWorker bckGrndWorker = new BackgroundWorker();
            bckGrndWorker.WorkerReportsProgress = true;
            bckGrndWorker.WorkerSupportsCancellation = true;
            bckGrndWorker.DoWork += new DoWorkEventHandler(bckGrndWorker_DoWork);
            bckGrndWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bckGrndWorker_RunWorkerCompleted);
            listBGWorkers.Add(bckGrndWorker);
            if (!bckGrndWorker.IsBusy)
            {
                FileInfo fi = new FileInfo();
                fi.path = fileAndPath;
                fi.data = data;
                fi.list = new List<byte>();
                fi.replaceFile = replaceFile;
                bckGrndWorker.RunWorkerAsync(fi);
            }

         }
                 /// <summary>
                 /// Sets data to an empty string so that DoWork takes the byte path; the list is
                 /// not copied, so changes made to it before the worker runs change what gets
                 /// written.
                 /// </summary>
                 public void WriteTextToFile(string fileAndPath, List<byte> list, bool replaceFile)
        {
            BackgroundWorker bckGrndWorker = new BackgroundWorker();
            bckGrndWorker.WorkerReportsProgress = true;
            bckGrndWorker.WorkerSupportsCancellation = true;
            bckGrndWorker.DoWork += new DoWorkEventHandler(bckGrndWorker_DoWork);
            bckGrndWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bckGrndWorker_RunWorkerCompleted);
            listBGWorkers.Add(bckGrndWorker);
            if (!bckGrndWorker.IsBusy)
            {
                FileInfo fi = new FileInfo();
                fi.path = fileAndPath;
                fi.data = "";
                fi.list = list;
                fi.replaceFile = replaceFile;
                bckGrndWorker.RunWorkerAsync(fi);
            }
        }

        /// <summary>
        /// Runs on a pool thread; every exception is caught and marks the result Failed, and
        /// e.Result is assigned on every non-throwing path.
        /// </summary>
        private void bckGrndWorker_DoWork(object sender, DoWorkEventArgs e)
        {
            IOCommand ioresult = new IOCommand();
            ioresult.Errors = new List<string>();
            BackgroundWorker worker = sender as BackgroundWorker;
            try
            {
                if (worker.CancellationPending)
                {
                    e.Cancel = true;
                }
                else
                {
                    FileInfo fi = (FileInfo)e.Argument;
                    // The path is made full first, so a bare file name resolves to the current
                    // directory instead of an empty directory name.
                    if (!Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(fi.path))))
                    {
                        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fi.path)));
                    }
                    if (Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(fi.path))))
                    {
                        // An empty data string selects the byte-list path, except an empty list
                        // with replaceFile false, which appends nothing to the file.
                        if (fi.data == "" && (fi.replaceFile || fi.list.Count > 0))
                        {
                            // WriteAllBytes always replaces the whole file, so a non-empty list
                            // with replaceFile false still overwrites rather than appends.
                            File.WriteAllBytes(fi.path, fi.list.ToArray());
                        }
                        else
                        {
                            // The second argument is the append flag, so replaceFile true
                            // truncates and false appends.
                            using (StreamWriter sw = new StreamWriter(fi.path, !fi.replaceFile))
                            {
                                sw.Write(fi.data);
                            }
                        }
                        ioresult.ioresult = IOResult.success;
                        try
                        {
                            // This runs on the worker thread, not the thread that added the
                            // worker.
                            listBGWorkers.Remove(worker);
                        }
                        catch (Exception ex)
                        {
                            ioresult = ErrorReport(ioresult, null, ex);
                        }
                    }
                    else
                    {
                        // No messages are added here, so the errorList entry reads just
                        // "DirectoryNotFound " followed by nothing.
                        ioresult.ioresult = IOResult.DirectoryNotFound;
                    }
                }
            }
            catch (IOException ex)
            {
                ioresult = ErrorReport(ioresult, ex, null);
            }
            catch (Exception ex1)
            {
                ioresult = ErrorReport(ioresult, null, ex1);
            }
            e.Result = ioresult;
        }

        /// <summary>
        /// Concatenates the messages with no separator; for example, Errors of "Error: x" and
        /// "Source: y" become "Failed Error: xSource: y".
        /// </summary>
        private void bckGrndWorker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            IOCommand ioresult = (IOCommand)e.Result;
            if (ioresult.ioresult != IOResult.success)
            {
                string msg = "";
                foreach (string error in ioresult.Errors)
                {
                    msg += error;
                }
                errorList.Add(ioresult.ioresult.ToString() + " " + msg);
            }
        }

       

        /// <summary>
        /// Runs synchronously and lets any exception reach the caller; it creates the file if it
        /// does not exist.
        /// </summary>
        public void ClearTextFromFile(string fileAndPath)
        {

            File.WriteAllText(fileAndPath, "");
        }
        
        public IOCommand ReadTextFromFile(string fileAndPath, out string data)
        {
            return ReadTextData(fileAndPath, out data);
        }

        /// <summary>
        /// data starts empty and stays empty when the file is missing or reading throws; the reader
        /// is closed in finally whichever way the try ends.
        /// </summary>
        private static IOCommand ReadTextData(string fileAndPath, out string data)
        {
            IOCommand ioresult = new IOCommand();
            ioresult.Errors = new List<string>(); 
            data = string.Empty;
            if (File.Exists(fileAndPath))
            {
                StreamReader sr = null;
                try
                {
                    sr = new StreamReader(fileAndPath);
                    data = sr.ReadToEnd();
                    ioresult.ioresult = IOResult.success;
                }
                catch (IOException ex)
                {
                    ioresult = ErrorReport(ioresult, ex, null);
                }
                catch (Exception ex1)
                {
                    ioresult = ErrorReport(ioresult, null, ex1);
                }
                finally
                {
                    if (sr != null)
                        sr.Close();
                }
            }
            else
            {
                ioresult.ioresult = IOResult.FileNotFound;
            }
            return ioresult;
        }
               /// <summary>
               /// Always sets Failed and adds two lines for each non-null exception. Because the
               /// list is shared by reference, the caller's Errors grows even though the struct is
               /// returned by value.
               /// </summary>
               private static IOCommand ErrorReport(IOCommand ioresult, IOException ex, Exception ex1)
        {
            ioresult.ioresult = IOResult.Failed;
            if (ex != null)
            {
                ioresult.Errors.Add("Error: " + ex.Message); ;
                ioresult.Errors.Add("Source: " + ex.Source);
            }
            if (ex1 != null)
            {
                ioresult.Errors.Add("Error: " + ex1.Message);
                ioresult.Errors.Add("Source: " + ex1.Source);
            }
            return ioresult;
        }

        public void clearErros()
        {
            errorList.Clear();
        }
        /// <summary>
        /// Writes one entry per line in append mode without clearing errorList, so a repeated call
        /// writes the same entries again unless clearErros is called in between. A failure of this
        /// write adds a new entry later.
        /// </summary>
        public void logErrors(string filePath)
        {
            string log = "";
            foreach (string error in errorList)
            {
                log += error + Environment.NewLine;
            }
            WriteTextToFile(filePath, log, false);
        }
        /// <summary>
        /// Counts only failures whose workers have already completed, so writes still in flight are
        /// not included.
        /// </summary>
        public int getErrorCount()
        {
            return errorList.Count;
        }

        /// <summary>
        /// Writes a date line, a blank line, then one "name,value" line per public property; a null
        /// value leaves nothing after the comma.
        /// </summary>
        public void SaveProperties(object obj, string path)
        {
            StringBuilder sb = new StringBuilder();

            //date

            sb.AppendLine("Date: " + DateTime.Now.ToString());
            sb.AppendLine();
            // A property whose getter throws, or an indexed property read with no index, ends the
            // loop here. The empty catch keeps the lines written so far, and the file is still
            // replaced.
            try
            {
                foreach (PropertyInfo prop in obj.GetType().GetProperties())
                {
                    sb.Append(prop.Name);
                    sb.Append(",");
                    sb.Append(prop.GetValue(obj, null));
                    sb.AppendLine();
                }
            }
            catch
            {
            }
            WriteTextToFile(path, sb.ToString(), true);
        }

        /// <summary>
        /// Compares two files byte by byte; the string check treats identical path text as the same
        /// file without opening it.
        /// </summary>
        private bool FileCompare(string file1, string file2)
        {
            int file1byte;
            int file2byte;
            FileStream fs1;
            FileStream fs2;

            // Determine if the same file was referenced two times.
            if (file1 == file2)
            {
                // Return true to indicate that the files are the same.
                return true;
            }

            // Open the two files.
            fs1 = new FileStream(file1, FileMode.Open);
            // Both streams are opened before the length test, and each return path below closes
            // both.
            fs2 = new FileStream(file2, FileMode.Open);

            // Check the file sizes. If they are not the same, the files
            // are not the same.
            if (fs1.Length != fs2.Length)
            {
                // Close the file
                fs1.Close();
                // Differing lengths settle the result without reading any bytes.
                fs2.Close();

                // Return false to indicate files are different
                return false;
            }

            // Read and compare a byte from each file until either a
            // non-matching set of bytes is found or until the end of
            // file1 is reached.
            do
            {
                // Read one byte from each file.
                file1byte = fs1.ReadByte();
                // ReadByte returns -1 at end of stream; because the lengths match, both streams
                // reach -1 together.
                file2byte = fs2.ReadByte();
            }
            while ((file1byte == file2byte) && (file1byte != -1));

            // Close the files.
            fs1.Close();
            // The loop ends either at the first unequal pair or when both values are -1.
            fs2.Close();

            // Return the success of the comparison. "file1byte" is
            // equal to "file2byte" at this point only if the files are
            // the same.
            return ((file1byte - file2byte) == 0);
        }


    }
}
