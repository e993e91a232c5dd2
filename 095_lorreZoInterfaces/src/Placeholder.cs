/*
 * Declares an empty public class with only a parameterless constructor.
 */
namespace lorreZo.Interfaces
{
	public class Placeholder
	{
		public Placeholder()
		{
		}
	}
}
