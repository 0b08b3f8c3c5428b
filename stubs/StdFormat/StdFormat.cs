// Stand-in for the interop assembly of the StdFormat type library, which no registry serves.
// Interop.MSDataRepeaterLib names its StdDataFormat in IRepeaterBindings.Add; no member of it is called.
namespace StdFormat
{
	public interface StdDataFormat
	{
	}
}
