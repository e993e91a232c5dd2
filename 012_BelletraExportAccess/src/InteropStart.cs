/*
 * Serves as a COM-visible entry point through which an Access host drives the export library. A
 * caller runs init first, which sets the software-house option, program mode and registry company,
 * reads the data path and ODBC connection from the registry, and then calls App.Init. Afterwards
 * setConnectionString can replace the connection, and setAccessObject hands over the Access
 * Application. Most of the other methods forward to an export or upload routine and return its
 * bool result unchanged.
 */
using Microsoft.VisualBasic;
using System;
using Microsoft.Office.Interop.Access;
using Quatero.Basis.Datenbank;
using Quatero.Basis.Registry;
using System.IO;
using Quatero.Basis;

using System.Runtime.InteropServices;


namespace Belletra.Export.Access
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("c56d8078-6491-4721-a68c-2e2ce05b6bfa")]
  [ComClass("c56d8078-6491-4721-a68c-2e2ce05b6bfa", "f6691078-2305-4a4e-ae54-15952ac5e52d", "04295353-4d10-449d-a386-07a6200d7ac9")]
public class InteropStart : InteropStart._InteropStart
	{
    /// <summary>
    /// These values repeat the GUIDs in the ComClass attribute, so the two must change together.
    /// </summary>
    public const string ClassId = "c56d8078-6491-4721-a68c-2e2ce05b6bfa";
    public const string InterfaceId = "f6691078-2305-4a4e-ae54-15952ac5e52d";
    public const string EventsId = "04295353-4d10-449d-a386-07a6200d7ac9";

    /// <summary>
    /// The DispIds give late-bound COM callers fixed dispatch numbers, so the existing numbers
    /// should stay as they are.
    /// </summary>
    [Guid(InterfaceId), ComVisible(true)]
  public interface _InteropStart
    {
      [DispId(1)]
      void init(string RegistryFirma = "dordeRel-Buch");
      [DispId(2)]
      void setConnectionString(string strCon);

      [DispId(3)]
      void setAccessObject(ref object objAc);
      [DispId(4)]
      void setDebugModus(bool value);
      [DispId(5)]
      bool sendeERechnung(string Nummer,bool isDebugModus= false);
      [DispId(6)]
      void ÖffneFibu();
      [DispId(7)]
      bool WebserviceBerstaendeHochladen();
      [DispId(8)]
      bool BestandExport_BilderHochladen(bool AllesHochladen=false);
      [DispId(9)]
      bool Export_MediaControlVerkaufsdaten(System.DateTime VonDatum, System.DateTime BisDatum);
      [DispId(10)]
      bool Export_LgBuchVerkaufsdaten(System.DateTime VonDatum, System.DateTime BisDatum, bool manuellesSenden);
      [DispId(11)]
      bool Export_SpiegelBestellerVerkaufsdaten(System.DateTime VonDatum, System.DateTime BisDatum, bool manuellesSenden);
    }

		/// <summary>
		/// This field is false after construction and changes only through setDebugModus.
		/// </summary>
		bool isDebugModus;
		public void init(string RegistryFirma="dordeRel-Buch")
		{
      // zu Beginn festlegen, Systemmodus ist dordeRel
      App.Softwarehaus = (byte)Quatero.Basis.Datentypen.BaseSoftwarehausOption.QuaveTix;
		// A Web mode already set is kept; a missing mode or any other mode is replaced with
		// Lokal/Standard.
		if (App.ProgrammModus == null || !App.ProgrammModus.ProgrammNetModus.Equals(ProgrammNetModusTyp.Web))
				App.ProgrammModus = new ProgrammModus(ProgrammNetModusTyp.Lokal, ProgrammModulModusTyp.Standard);

      //RegistryFirma fürs Registry festlegen
      RegistryStr.RegistryFirma = RegistryFirma;

      // GetDirectoryName strips the file name, so "C:\Daten\buch.mdb" becomes "C:\Daten".
      string strDatenPfad = Path.GetDirectoryName(RegistryStr.GetSetting(RegistrySection.Datenbank, "DatenMDB"));
			// A result ending in ".MDB" is left as it is; any other result gets a trailing
			// backslash if it lacks one, so "C:\Daten" becomes "C:\Daten\".
			if (Strings.Right(strDatenPfad, 4).ToUpper() != ".MDB")
			{
        if (Strings.Right(strDatenPfad,1) != @"\")
					strDatenPfad = strDatenPfad + @"\";
			}

			App.ProgPfad.DatenPfad = strDatenPfad;

			// The registry ODBC connect string is converted to an ADO string before App.Init runs.
			SqlConnect.ConnectionString = SqlHilf.GetSQLADOString(RegistryStr.GetSetting(RegistrySection.Datenbank, "ODBC_Connect"), false);
      App.Init();
		}

		public InteropStart()
		{
      isDebugModus = false;
    }

		public void setConnectionString(string strCon)
		{
      SqlConnect.ConnectionString = SqlHilf.GetSQLADOString(strCon, false);
		}


		/// <summary>
		/// Visual styles are enabled here, before any form from this library is shown.
		/// </summary>
		public void setAccessObject(ref object objAc)
		{
			System.Windows.Forms.Application.EnableVisualStyles();
      // A null argument leaves the current AccessApplication unchanged, and an object of another
      // type makes the cast throw.
      if (objAc != null)
        App.AccessApplication = (Microsoft.Office.Interop.Access.Application)objAc;
		}

    public void setDebugModus(bool value)
    {
      isDebugModus = value;
    }
   
    /// <summary>
    /// The parameter isDebugModus hides the field of the same name, so the value set through
    /// setDebugModus is not passed on.
    /// </summary>
    public bool sendeERechnung(string Nummer, bool isDebugModus = false)
    {
      return Belletra.Export.clsERechnung.SendeRechnung(Nummer, isDebugModus);
    }


    public void ÖffneFibu()
    {
      // The form opens with the debtor filter, and Show returns without waiting for it to close.
      Quatero.FiBu.FiBuExportEingrenzung f = new Quatero.FiBu.FiBuExportEingrenzung(Quatero.FiBu.FiBuExportFilter.ModulOption.Debitoren);
      f.Show();
    }

    public bool WebserviceBerstaendeHochladen()
    {
      // Each call creates a new service instance, so no state carries over between uploads.
      Base4BitLagerService bls = new Base4BitLagerService();
      return bls.UploadUrladung();
    }

    public bool BestandExport_BilderHochladen(bool AllesHochladen = false)
    {
      Base4BitLagerService bls = new Base4BitLagerService();
      return bls.BestandExport_BilderHochladen(AllesHochladen);
    }

    public bool Export_MediaControlVerkaufsdaten(System.DateTime VonDatum, System.DateTime BisDatum)
    {
      return Belletra.Export.MediaControlAPI.ExportVerkaufsdaten(VonDatum, BisDatum);
    }

    public bool Export_LgBuchVerkaufsdaten(System.DateTime VonDatum, System.DateTime BisDatum, bool manuellesSenden)
    {
      return Belletra.Export.LgBuchAPI.ExportVerkaufsdaten(VonDatum, BisDatum, manuellesSenden);
    }

    public bool Export_SpiegelBestellerVerkaufsdaten(System.DateTime VonDatum, System.DateTime BisDatum, bool manuellesSenden)
    {
      return Belletra.Export.SpiegelBestsellerAPI.ExportVerkaufsdaten(VonDatum, BisDatum, manuellesSenden);
    }

  }
}
