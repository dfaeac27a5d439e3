/*
 * Declares a marker attribute for classes, structs and methods; constructing it calls
 * RuntimeGuard14.Check.
 */
using System;
using System.Reflection;

namespace com.cyvafen.tags
{
	[AttributeUsage(AttributeTargets.Class | AttributeTargets.Struct | AttributeTargets.Method)]
	[Obfuscation(Exclude = true)]
	public class AK_ExcludeTag : Attribute
	{
		public AK_ExcludeTag()
		{
			RuntimeGuard14.Check();
		}
	}
}
