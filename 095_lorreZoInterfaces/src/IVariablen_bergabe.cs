/*
 * Declares how callers register named variables whose value has one of six types, each with
 * placeholder text and boolean flags, plus a variant with a default input value, help texts per
 * variable, a reset and a usage query.
 */
using System;
using System.Drawing;

namespace lorreZo.Interfaces
{
	public interface IVariablenÜbergabe
	{
		/// <summary>
		/// Both flags can be set independently, and the interface states no relation between them.
		/// </summary>
		bool VariablenFürFormGestaltung { get; set; }
		bool VariablenFürDateinameerzeugung { get; set; }
		/// <summary>
		/// Each value type has two overloads: this group takes InListUndLabelAnzeigen, and the
		/// group further down omits it.
		/// </summary>
		void SetVariable(string VariablenName, string Wert, string PlatzhalterFürText, bool InListUndLabelAnzeigen, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, double Wert, string PlatzhalterFürText, bool InListUndLabelAnzeigen, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, DateTime Wert, string PlatzhalterFürText, bool InListUndLabelAnzeigen, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, int Wert, string PlatzhalterFürText, bool InListUndLabelAnzeigen, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, bool Wert, string PlatzhalterFürText, bool InListUndLabelAnzeigen, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
		
		void SetVariable(string VariablenName, Image Wert, string PlatzhalterFürText, bool InListUndLabelAnzeigen, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);

		/// <summary>
		/// These overloads take no InListUndLabelAnzeigen, so the trailing bools shift. A call with
		/// literal bools binds by position, so swapping PlatzhalterWählbar and
		/// PlatzhalterFürDateiname still compiles.
		/// </summary>
		void SetVariable(string VariablenName, string Wert, string PlatzhalterFürText, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, double Wert, string PlatzhalterFürText, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, DateTime Wert, string PlatzhalterFürText, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, int Wert, string PlatzhalterFürText, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		void SetVariable(string VariablenName, bool Wert, string PlatzhalterFürText, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
		
		void SetVariable(string VariablenName, Image Wert, string PlatzhalterFürText, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname);
	
		/// <summary>
		/// Only a string variant exists. DefaultEingabeWert and PlatzhalterAbschluß are both
		/// strings, so passing them in swapped order also compiles.
		/// </summary>
		void SetVariableMitEingabe(string VariablenName, string Wert, string PlatzhalterFürText, bool PlatzhalterWählbar, bool PlatzhalterFürDateiname, string DefaultEingabeWert, string PlatzhalterAbschluß);
		
		void InitVariablen();
		
		void SetHilfetext(string Varname, string Hilfetext);
		
		bool VariableUsed(string Name);
	}
}
