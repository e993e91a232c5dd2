/*
 * Holds the source, configuration and DLL file names, a short label and a version date for one
 * entry, all set together by the constructor. FilenameOnly derives a bare name from whichever file
 * name is filled in.
 */
using System;
using System.IO;

namespace Quatero.CFG.Basis
{
    [Serializable]
    public class CFGFileInfo
    {
        public string SourceFilename { get; set; }
        public string CFGFilename { get; set; }
        public string DLLFilename { get; set; }
        public string Kurzbezeichnung { get; set; }
        public string FilenameOnly 
        { 
            get 
            {
                // Priority is CFGFilename, then SourceFilename, then DLLFilename: with CFGFilename
                // "" and SourceFilename "C:\x\report.cs" the result is "report", and the DLL name
                // is used only when both others are empty.
                if (CFGFilename != "")
                    return Path.GetFileNameWithoutExtension(CFGFilename);
                else if (SourceFilename != "")
                    return Path.GetFileNameWithoutExtension(SourceFilename);
                else
                    return Path.GetFileNameWithoutExtension(DLLFilename);
            } 
        }
        public DateTime VersionDatum { get; set; }

        /// <summary>
        /// Arguments arrive DLL name first but are stored without checks, so empty strings passed
        /// here decide which name FilenameOnly reports.
        /// </summary>
        public CFGFileInfo(String ADLLFilename, String ASourceFilename, String ACFGFilename, String aKurzbezeichnung, DateTime aVersionDatum)
        {
            this.CFGFilename = ACFGFilename;
            this.SourceFilename = ASourceFilename;
            this.DLLFilename = ADLLFilename;
            this.Kurzbezeichnung = aKurzbezeichnung;
            this.VersionDatum = aVersionDatum;
        }
    }
}
