/*
 * Builds codec instances from an assembly file and a type name. The factory derives from
 * MarshalByRefObject, so a caller in another application domain can reach it.
 */
using System;
using System.Reflection;
using System.Security;
using System.Security.Policy;
using System.Security.Cryptography;
using System.Runtime;
using System.Runtime.CompilerServices;
using System.Runtime.ConstrainedExecution;
using System.Reflection.Emit;
using System.Diagnostics.CodeAnalysis;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	public class KernelCodecFactory : MarshalByRefObject
	{
		public KernelCodecFactory()
		{
		}

		public IKernelCodec Create(string assemblyName, string typeName)
		{
			// Type lookup is case-sensitive and no constructor arguments are passed; the as cast
			// returns null when the created type does not implement IKernelCodec.
			return Activator.CreateInstanceFrom(assemblyName, typeName, false, BindingFlags.Instance | BindingFlags.Public | BindingFlags.CreateInstance, null, null, null, null, null).Unwrap() as IKernelCodec;
		}
	}
}
