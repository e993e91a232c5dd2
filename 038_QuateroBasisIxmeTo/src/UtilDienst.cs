/*
 * Static helpers for a Windows Forms and Access program: copying or moving folder trees, clearing
 * folders and deleting files by age, packing and unpacking with the 7za.exe command line,
 * splitting and cleaning path strings, and folder and file pickers. GetPathName returns the folder
 * part of a path, keeping its trailing separator, and the 7za helpers, SelectFile and
 * GetDatenDbPath use it to find a folder. The database name comes from an Access application
 * object, which callers must store in AccessApplication first; until then DatenDbName returns a
 * fixed folder.
 */
using System;

using System.Security.Principal;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

using System.Data.OleDb;


using System.Windows.Forms;
using System.IO;

using Microsoft.VisualBasic;


namespace Quatero.Basis.IxmeTo
{
    public class UtilDienst
    {
        /// <summary>
        /// Shared by all callers for the life of the process; null until AccessApplication is
        /// assigned, and while null DatenDbName returns its fixed fallback.
        /// </summary>
        private static Microsoft.Office.Interop.Access.Application s_AccessAplplication;

        [System.Runtime.InteropServices.DllImport("user32.dll", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        public static extern bool GetKeyboardState(byte[] kbArray);

        public static void CopyAll(string srcDir, string destDir)
        {
            // Copies rather than moves, and overwrites files already at the destination.
            CopyAll(srcDir, destDir, false, true);
        }

        public static void CopyAll(string srcDir, string destDir, bool moveFiles, bool overrideExistingFiles)
        {

            // works fine - copies a directory and all sub-dirrectories to another directory
            // overrideExistingFiles - overrides existing files (true) or keeps existing files and copy only available (false)
            destDir = Path.GetFullPath(destDir);

            // Only files directly in srcDir are handled here; subfolders follow by recursion, so
            // the tree is processed top-down.
            string[] srcFileNames = Directory.GetFiles(srcDir);

            for (int i = 0; i < srcFileNames.Length; i++)
            {
                var srcFileName = srcFileNames[i];

                var fileName = Path.GetFileName(srcFileName);

                // The destination folder is created only when srcDir holds at least one file, so a
                // folder with no files gets no counterpart unless a deeper folder has files.
                if (!Directory.Exists(destDir)) Directory.CreateDirectory(destDir);

                string destFileName = Path.Combine(destDir, fileName);

                if (moveFiles)
                {
                    // Because File.Move does not replace an existing target, the target is deleted
                    // first when overwriting; without overwrite an existing target stays and the
                    // source file is not moved.
                    if (overrideExistingFiles) if (File.Exists(destFileName)) File.Delete(destFileName);
                    if (!File.Exists(destFileName)) File.Move(Path.Combine(srcDir, fileName), destFileName);
                }
                else
                {
                    // With overwrite on, File.Copy replaces existing targets; with it off,
                    // existing targets are skipped by the check below instead of letting File.Copy
                    // throw.
                    if (overrideExistingFiles)
                        File.Copy(Path.Combine(srcDir, fileName), destFileName, overrideExistingFiles);
                    else
                    {
                        if (!File.Exists(destFileName)) File.Copy(Path.Combine(srcDir, fileName), destFileName, false);
                    }
                }

            }

            // copy all sub-directories
            string[] srcSubDirs = Directory.GetDirectories(srcDir);

            foreach (var srcSubDir in srcSubDirs)
            {

                // destSubDir is already absolute, so Path.Combine in the recursive call returns it
                // unchanged; e.g. destDir D:\out and source subfolder C:\in\img give D:\out\img.
                // Moving moves only files, so the source folders remain.
                string destSubDir = Path.GetFullPath(Path.Combine(destDir, Path.GetFileName(srcSubDir)));
                CopyAll(srcSubDir, Path.Combine(destDir, destSubDir), moveFiles, overrideExistingFiles);
            }
        }

        /// <summary>
        /// Deletes all files and subfolders inside Pfad; the folder itself stays, so the caller
        /// can remove it with RmDir.
        /// </summary>
        public static void DeletePath(string Pfad)
        {
            // Files go first, then each subfolder is deleted recursively; nothing is caught, so
            // the first failing delete stops the method and reaches the caller.
            foreach (string Datei in Directory.GetFiles(Pfad))
                File.Delete(Datei);
            foreach (string Ordner in Directory.GetDirectories(Pfad))
                Directory.Delete(Ordner, true);
        }

        /// <summary>
        /// Wraps a value in double quotes for the 7za command line after removing quotes inside it,
        /// so a value cannot end its argument early; null becomes an empty quoted argument, and a"b
        /// gives "ab".
        /// </summary>
        private static string QuoteArg(string value)
        {
            return "\"" + (value ?? "").Replace("\"", "") + "\"";
        }

        public static void DateiEntpacken(string File, string AusgabePfad = "")
        {
            try
            {
                // An empty or missing output folder is replaced by the archive's own folder, e.g.
                // C:\in\x.zip extracts into C:\in\.
                if ((AusgabePfad.Length <= 0) || !Directory.Exists(AusgabePfad))
                {
                    AusgabePfad = GetPathName(File);
                }

                // 7za's e command extracts without folder structure, -y answers yes to prompts and
                // -aou renames extracted files that clash with existing ones; Shell waits with no
                // timeout until 7za exits.
                Interaction.Shell("7za.exe e -y -aou -o" + QuoteArg(AusgabePfad) + " " + QuoteArg(File), AppWinStyle.NormalNoFocus, true, -1);
            }
            catch (Exception ex)
            {
                // Exceptions end in a German error dialog and are not rethrown, so the caller
                // receives no exception.
                MessageBox.Show("Beim entpacken der Datei ist ein Fehler aufgetreten!\r\n" + ex.Message, "!!! HINWEIS !!!", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }


        public static void DateiPacken(string Dateiname, string ZipDateiname)
        {
            DateiPacken(Dateiname, ZipDateiname, AppWinStyle.NormalNoFocus);
        }

        public static void DateiPacken(string Dateiname, string ZipDateiname, AppWinStyle ZipCmdWinStyle)
        {
            try
            {
                // Length is checked first so GetDirectoryName never gets an empty string; a bare
                // name such as out.zip has an empty directory part and is replaced too, by the
                // source file's folder with its trailing separator.
                if ((ZipDateiname.Length <= 0) || !Directory.Exists(Path.GetDirectoryName(ZipDateiname)))
                {
                    ZipDateiname = GetPathName(Dateiname);
                }

                // The a command adds Dateiname to the archive; Shell blocks until 7za exits.
                Interaction.Shell("7za.exe a " + QuoteArg(ZipDateiname) + " " + QuoteArg(Dateiname), ZipCmdWinStyle, true, -1);
            }

            catch (Exception ex)
            {
                MessageBox.Show("Beim Packen der Datei ist ein Fehler aufgetreten!\r\n" + ex.Message, "!!! HINWEIS !!!", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

        }




        /// <summary>
        /// Whether a Shift key is held down now (read through the framework, which also runs where
        /// user32's keyboard state can't be had).
        /// </summary>
        public static bool IsShiftPressed()
        {
            return (Control.ModifierKeys & Keys.Shift) == Keys.Shift;
        }


        public static string GetDatenDbPath()
        {
            // The fallback C:\Quatero\ ends in a separator and comes back unchanged; otherwise
            // this is the folder part of the name Access reports.
            return GetPathName(DatenDbName);
        }

        public static string GetPathName(string FullFileName)
        {

            // Scans backwards for the last backslash or slash and returns everything up to and
            // including it, e.g. C:\a\b.txt gives C:\a\. Without a separator, or for null
            // (Strings.Len gives 0), the result is "".
            for (int i = Strings.Len(FullFileName); i >= 1; i--)
                if ((FullFileName.Substring(i - 1, 1) == "\\") | (FullFileName.Substring(i - 1, 1) == "/"))
                    return (FullFileName.Substring(0, i));

            return "";

        }

        public static string GetFileName(string FullFileName)
        {

            // Returns the part after the last separator, e.g. C:\a\b.txt gives b.txt; a name with
            // no separator, such as b.txt itself, gives "".
            for (int i = Strings.Len(FullFileName); i >= 1; i--)
                if ((FullFileName.Substring(i - 1, 1) == "\\") | (FullFileName.Substring(i - 1, 1) == "/"))
                    return (FullFileName.Substring(i));

            return "";
        }

        public static string CheckFileName(string nFileName)
        {
            // Removes the characters Windows forbids in file names, separators and colon included,
            // so a whole path collapses into one name: C:\x\y.txt gives Cxy.txt. Null is returned
            // as null.
            if (nFileName != null)
            {
                nFileName = nFileName.Replace("<", "");
                nFileName = nFileName.Replace(">", "");
                nFileName = nFileName.Replace("?", "");
                nFileName = nFileName.Replace("\"", "");
                nFileName = nFileName.Replace(":", "");
                nFileName = nFileName.Replace("|", "");
                nFileName = nFileName.Replace("\\", "");
                nFileName = nFileName.Replace("/", "");
                nFileName = nFileName.Replace("*", "");
            }
            return nFileName;
        }

        public static string DatenDbName
        {
            get
            {
                if (AccessApplication == null)
                    return (@"C:\Quatero\");
                // Runs the procedure AccessDatenDbName inside the stored Access application and
                // turns its result into a string.
                return Convert.ToString (AccessApplication.Run("AccessDatenDbName"));
            }
        }

        ///<summary>
        ///Returns a directory selected by the user (with standard folder browser-dialog)
        ///</summary>
        public static string SelectDirectory(string nCancelPath, Environment.SpecialFolder nRootFolder)
        {
            FolderBrowserDialog FileSelect = new FolderBrowserDialog();
            FileSelect.RootFolder = nRootFolder;
            DialogResult FolderSelectResult;
            FolderSelectResult = FileSelect.ShowDialog();
            // Cancelling returns nCancelPath as given, with no separator added.
            if (FolderSelectResult != DialogResult.OK)
                return nCancelPath;

            // Adds a trailing backslash so a file name can be appended directly, e.g. D:\data
            // becomes D:\data\; a root such as D:\ already ends in one.
            if (FileSelect.SelectedPath != null && FileSelect.SelectedPath.Length > 0 && Strings.Right(FileSelect.SelectedPath, 1) != @"\")
                FileSelect.SelectedPath = FileSelect.SelectedPath + @"\";
            return FileSelect.SelectedPath;
        }

        ///<summary>
        ///Returns a directory selected by the user (with standard folder browser-dialog)
        ///</summary>
        public static string SelectDirectory(string nCancelPath)
        {
            // GetFolderPath yields a string, so this binds to the start-path overload below, not
            // the SpecialFolder one.
            return UtilDienst.SelectDirectory (nCancelPath, Environment.GetFolderPath(Environment.SpecialFolder.Desktop));
        }

        ///<summary>
        ///Returns a directory selected by the user (with standard folder browser-dialog)
        ///</summary>
        public static string SelectDirectory(string nCancelPath, string nStartPath)
        {
            // A missing start folder falls back to the desktop, and SelectedPath preselects it in
            // the dialog.
            if (!Directory.Exists (nStartPath))
                 nStartPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop);

            FolderBrowserDialog FileSelect = new FolderBrowserDialog();
            FileSelect.SelectedPath= nStartPath;
            DialogResult FolderSelectResult;
            FolderSelectResult = FileSelect.ShowDialog();
            if (FolderSelectResult != DialogResult.OK)
                return nCancelPath;

            if (FileSelect.SelectedPath != null && FileSelect.SelectedPath.Length > 0 && Strings.Right(FileSelect.SelectedPath, 1) != @"\")
                FileSelect.SelectedPath = FileSelect.SelectedPath + @"\";
            return FileSelect.SelectedPath;
        }


        ///<summary>
        ///Returns a file selected by the user (with standard open-file-dialog)
        ///</summary>
        public static string SelectFile(string nCancelFile)
        {
            return UtilDienst.SelectFile(nCancelFile, System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop), null);
        }

        ///<summary>
        ///Returns a file selected by the user (with standard open-file-dialog)
        ///</summary>
        public static string SelectFile(string nCancelFile, string nStartFile)
        {
            return UtilDienst.SelectFile(nCancelFile, nStartFile, null);
        }

        ///<summary>
        ///Returns a file selected by the user (with standard open-file-dialog)
        ///</summary>
        public static string SelectFile(string nCancelFile, string nStartFile, string nFilter)
        {
            // nStartFile may name a folder or a file; if it is neither, the desktop is used.
            if (!Directory.Exists(nStartFile) && !File.Exists(nStartFile))
                nStartFile = Environment.GetFolderPath(Environment.SpecialFolder.Desktop);

            OpenFileDialog FileSelect = new OpenFileDialog();
            if (nFilter != null)
                FileSelect.Filter = nFilter;
            // For a file, the dialog opens in its folder and preselects the file.
            FileSelect.InitialDirectory = Directory.Exists(nStartFile) ? nStartFile : GetPathName(nStartFile);
            if (File.Exists(nStartFile))
                FileSelect.FileName = nStartFile;
            DialogResult FolderSelectResult;
            FolderSelectResult = FileSelect.ShowDialog();
            // Unlike SelectDirectory, the chosen name is returned unchanged.
            if (FolderSelectResult != DialogResult.OK)
                return nCancelFile;
            return FileSelect.FileName;
        }

        [MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
        public static void DeleteFilesVorDem(string Pfad, string DateiFilter, DateTime DelVorDem)
        {
            try
            {
                if (Directory.Exists(Pfad))
                {
                    // Only files directly in Pfad that match the wildcard pattern are checked;
                    // subfolders are not searched.
                    string[] Files = Directory.GetFiles(Pfad, DateiFilter);
                    FileInfo Datei;
                    foreach (string File in Files)
                    {
                        Datei = new FileInfo(File);
                        // Files last written at or before DelVorDem are deleted, the equal case
                        // included; DateTime.Compare compares ticks only, so DelVorDem is taken as
                        // local time like LastWriteTime.
                        if (DateTime.Compare(Datei.LastWriteTime, DelVorDem) <= 0)
                        {

                            try
                            {
                                // A file that cannot be deleted is skipped and the loop goes on;
                                // the outer catch also takes errors such as a bad filter, so the
                                // method does not throw.
                                Microsoft.VisualBasic.FileSystem.Kill (File);
                            }
                            catch (Exception ex)
                            {

                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {

            }
        }

        /// <summary>
        /// Must be assigned before DatenDbName can ask Access for the database name.
        /// </summary>
        public static Microsoft.Office.Interop.Access.Application AccessApplication
        {
            get { return s_AccessAplplication; }
            set { s_AccessAplplication = value; }
        }
    }



}
