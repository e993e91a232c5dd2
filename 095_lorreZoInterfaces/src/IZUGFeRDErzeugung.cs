using System.Xml;

namespace lorreZo.Interfaces
{
    public interface IZUGFeRDErzeugung
    {
         /// <summary>
         /// Basic, Comfort and Extended map to 0, 1 and 2.
         /// </summary>
         public enum Variante
	     {
		     Basic = 0,
			 Comfort = 1,
		     Extended = 2,
	     }
        /// <summary>
        /// add ZUGFeRD XMLNode to an existing XmlDocument
        /// </summary>
        /// <param name="DestDoc">The xmldocument</param>
        void AddToDocument(XmlDocument DestDoc);

        /// <summary>
        /// Takes no argument and returns bool, so the caller receives a result.
        /// </summary>
        bool SetTestIndicator();
    }
}
