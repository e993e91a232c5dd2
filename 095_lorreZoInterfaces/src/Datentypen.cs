/*
 * Holds an enum of preview display options whose values are distinct powers of two, so they can be
 * combined bitwise.
 */
namespace lorreZo.Interfaces
{
	public class Datentypen
	{
		
		public Datentypen()
		{
		}
		public enum TypPreviewAnzeigeOptionen
		{
			SeiteXvonY = 1,
			
			eMailErstellen = 2,
			
			PDFErstellen = 4,
			
			Speichern = 8,
			
			Einstellungen = 16,
			
			SeitenNavButtons = 32,
			
			Drucken = 64,
			
			/// <summary>
			/// 127 is 1+2+4+8+16+32+64, so all seven options are set.
			/// </summary>
			AlleMöglichkeiten = 127,
			
			Keine = 0,
		}
	}
}
