/*
 * Declares string getters, two yes/no queries, a copy count and a SaveAs taking a file name.
 */
namespace lorreZo.Interfaces
{
   public interface IUnterschriftErfassung
   {
	   string GetBilddatei();

	   string GetNameUnterschrift();

	   string GetEmailEmpfänger();

	   bool EmailSenden();

	   bool AusdruckNachUnterschriftErfassung();
	   int AusdruckNachUnterschriftErfassung_Kopien();
		void SaveAs(string Dateiname);
   }
}
