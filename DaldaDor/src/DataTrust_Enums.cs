/*
 * Declares internal enumerations that give named integer values to allocation, revocation,
 * state-action, UI and union options.
 */
namespace DaldaDor
{
	#region Imports
	internal enum AllocMethod
	{ HGlobal,CoTaskMem };
	internal enum RevocationCheckFlags
	{ None,WholeChain };
	internal enum StateAction
	{ Ignore,Verify,Close,AutoCache,AutoCacheFlush };
	internal enum UIContext
	{ Execute,Install };
	/// <summary>
	/// Numbering starts at 1, so no member of this enum has the value 0.
	/// </summary>
	internal enum UiChoice
	{ All=1,NoUI,NoBad,NoGood };
	internal enum UnionChoice
	{ File=1,Catalog,Blob,Signer,Cert };
	#endregion
}
