/*
 * Exposes a Java object seen through the java/util/Queue interface as the C# Queue interface. Each
 * method is looked up once by name and JNI signature in static fields, then called on the wrapped
 * reference. Primitive results are returned directly. Object results are wrapped: element results
 * as plain java.lang.Object, arrays as JObjectArray, and iterators as IteratorJNIImpl. The only
 * constructor wraps a reference that already exists, because Queue is an interface and has no Java
 * constructor to call.
 */
using Caffeine.Jni;
using java.lang;

namespace java.util {
    public sealed class QueueJNIImpl : Object, Queue {
        /// <summary>
        /// Static field initializers run in textual order, so clazz must stay above the method
        /// fields whose initializers call clazz.GetMethod.
        /// </summary>
        static readonly JClass clazz = JClass.ForName ("java/util/Queue");

        static readonly JMethod add_mid0 = clazz.GetMethod ("add", "(Ljava/lang/Object;)Z");
        /// <summary>
        /// The two remove overloads differ only in signature: this one takes nothing and returns
        /// the head, while the one at remove_mid6 takes an element and returns a boolean.
        /// </summary>
        static readonly JMethod remove_mid1 = clazz.GetMethod ("remove", "()Ljava/lang/Object;");
        static readonly JMethod poll_mid2 = clazz.GetMethod ("poll", "()Ljava/lang/Object;");
        static readonly JMethod peek_mid3 = clazz.GetMethod ("peek", "()Ljava/lang/Object;");
        static readonly JMethod element_mid4 = clazz.GetMethod ("element", "()Ljava/lang/Object;");
        static readonly JMethod offer_mid5 = clazz.GetMethod ("offer", "(Ljava/lang/Object;)Z");
        static readonly JMethod remove_mid6 = clazz.GetMethod ("remove", "(Ljava/lang/Object;)Z");
        static readonly JMethod equals_mid7 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
        static readonly JMethod hashCode_mid8 = clazz.GetMethod ("hashCode", "()I");
        static readonly JMethod clear_mid9 = clazz.GetMethod ("clear", "()V");
        static readonly JMethod contains_mid10 = clazz.GetMethod ("contains", "(Ljava/lang/Object;)Z");
        static readonly JMethod isEmpty_mid11 = clazz.GetMethod ("isEmpty", "()Z");
        static readonly JMethod size_mid12 = clazz.GetMethod ("size", "()I");
        static readonly JMethod toArray_mid13 = clazz.GetMethod ("toArray", "()[Ljava/lang/Object;");
        static readonly JMethod toArray_mid14 = clazz.GetMethod ("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
        static readonly JMethod addAll_mid15 = clazz.GetMethod ("addAll", "(Ljava/util/Collection;)Z");
        static readonly JMethod iterator_mid16 = clazz.GetMethod ("iterator", "()Ljava/util/Iterator;");
        static readonly JMethod containsAll_mid17 = clazz.GetMethod ("containsAll", "(Ljava/util/Collection;)Z");
        static readonly JMethod removeAll_mid18 = clazz.GetMethod ("removeAll", "(Ljava/util/Collection;)Z");
        static readonly JMethod retainAll_mid19 = clazz.GetMethod ("retainAll", "(Ljava/util/Collection;)Z");

#region Constructors

		/// <summary>
		/// Wraps an existing Java reference, such as one returned by another JNI call.
		/// </summary>
		public QueueJNIImpl(JObject other) : base (other)
		{}
		
		/// <summary>
		/// Hides the inherited JClass so it reports the Queue interface class rather than the base
		/// class.
		/// </summary>
		public static new JClass JClass {
			get { return clazz; }
		}
#endregion

#region Methods

		public bool add (Object arg0)
		{
            return add_mid0.CallBoolean(this, arg0);
		}

		public Object remove ()
		{
			// The returned reference is wrapped as a plain java.lang.Object, whatever its Java
			// runtime class is.
			return new Object (remove_mid1.CallObject(this));
		}

		public Object poll ()
		{
			return new Object (poll_mid2.CallObject(this));
		}

		public Object peek ()
		{
			return new Object (peek_mid3.CallObject(this));
		}

		public Object element ()
		{
			return new Object (element_mid4.CallObject(this));
		}

		public bool offer (Object arg0)
		{
            return offer_mid5.CallBoolean(this, arg0);
		}

		public bool remove (Object arg0)
		{
            return remove_mid6.CallBoolean(this, arg0);
		}

		public bool equals (Object arg0)
		{
			return equals_mid7.CallBoolean(this, arg0);
		}

		public int hashCode ()
		{
			return hashCode_mid8.CallInt(this);
		}

		public void clear ()
		{
            clear_mid9.CallVoid(this);
		}

		public bool contains (Object arg0)
		{
            return contains_mid10.CallBoolean(this, arg0);
		}

		public bool isEmpty ()
		{
			return isEmpty_mid11.CallBoolean(this);
		}

		public int size ()
		{
			return size_mid12.CallInt(this);
		}

		public Object[] toArray ()
		{
			// The Java array comes back as one reference; JObjectArray exposes its Elements. The
			// cast goes through object so the compiler accepts it, and it succeeds at run time
			// only if Elements is really a java.lang.Object[].
			var arr = new JObjectArray (toArray_mid13.CallObject(this));
			return (java.lang.Object[])(object)arr.Elements;
		}

		public Object[] toArray (Object[] arg0)
		{
            // The array is passed as a single object so it goes to JNI as one argument; Java may fill it
            // or return a new array, and the returned reference is the one read back.
			var arr = new JObjectArray (toArray_mid14.CallObject(this, (object)arg0));
			return (java.lang.Object[])(object)arr.Elements;
		}

		public bool addAll (Collection arg0)
		{
            return addAll_mid15.CallBoolean(this, arg0);
		}

		public Iterator iterator ()
		{
			// The Java iterator is wrapped in IteratorJNIImpl so callers get the C# Iterator
			// interface.
			return new IteratorJNIImpl (iterator_mid16.CallObject(this));
		}

		public bool containsAll (Collection arg0)
		{
			return containsAll_mid17.CallBoolean(this, arg0);
		}

		public bool removeAll (Collection arg0)
		{
			return removeAll_mid18.CallBoolean(this, arg0);
		}

		public bool retainAll (Collection arg0)
		{
			return retainAll_mid19.CallBoolean(this, arg0);
		}
#endregion
	}
}
