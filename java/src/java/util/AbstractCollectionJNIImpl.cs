/*
 * Lets C# code use a Java AbstractCollection reference whose concrete class is unknown. It
 * resolves the abstract size and iterator on java/util/AbstractCollection and forwards to them, so
 * the Java object's own overrides run.
 */
using Caffeine.Jni;

namespace java.util {
	public sealed class AbstractCollectionJNIImpl : java.util.AbstractCollection {

		private static readonly JClass clazz;

		public override int size() {
			var ret = size_mid5.CallInt(this);
			return ret;
		}
		public override java.util.Iterator iterator() {
			var ret = new java.util.IteratorJNIImpl(iterator_mid9.CallObject(this));
			return ret;
		}

		private static readonly JMethod size_mid5;
		private static readonly JMethod iterator_mid9;

		static AbstractCollectionJNIImpl() {
			clazz = JClass.ForName("java/util/AbstractCollection");
			size_mid5 = clazz.GetMethod("size", "()I");
			iterator_mid9 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
		}

		public AbstractCollectionJNIImpl(JObject other) : base(other) {}
	}
}
