/*
 * Declares how callers pass named field values of type string, double, DateTime, int, bool or
 * Image to an implementer, reset all fields, and ask whether a field name is used.
 */
using System;
using System.Drawing;

namespace lorreZo.Interfaces
{

	public interface IFelderÜbergabe
	{
		
		void SetField(string Fieldname, string Wert);
		
		void SetField(string Fieldname, double Wert);

		void SetField(string Fieldname, DateTime Wert);
	
		void SetField(string Fieldname, int Wert);
			
		void SetField(string Fieldname, bool Wert);
		
			void SetField(string Fieldname, Image Wert);

			void InitFelder();
		
			bool FieldUsed(string Fieldname);
	}
}
