/*
 * Wraps a Java ConcurrentLinkedDeque so C# code can use it: each instance stands for one Java
 * deque object, and each method calls the matching Java method through a static JMethod handle.
 * The static constructor looks up the class, two constructors and 32 method handles by name and
 * JNI descriptor before any member runs. Object results are wrapped in java.lang.Object, iterators
 * in IteratorJNIImpl, and arrays are unpacked from JObjectArray. Boolean, int and void results
 * come straight from the typed Call methods.
 */
using System;
using Caffeine;
using Caffeine.Jni;
using java.io;
using java.util;

namespace java.util.concurrent {
	/// <summary>
	/// Every member forwards to the Java deque through a handle resolved once in the static
	/// constructor.
	/// </summary>
	public class ConcurrentLinkedDeque : AbstractCollection, Deque, Queue, Collection, java.lang.Iterable, Serializable {
		/// <summary>
		/// The class handle is shared by all instances and returned by the static JClass property.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		/// <summary>
		/// The numeric suffixes only keep the names unique. remove_mid0 and remove_mid23 differ
		/// only in their descriptor, and so do toArray_mid28 and toArray_mid29.
		/// </summary>
		private static readonly JMethod remove_mid0;
		private static readonly JMethod pop_mid1;
		private static readonly JMethod push_mid2;
		private static readonly JMethod poll_mid3;
		private static readonly JMethod peek_mid4;
		private static readonly JMethod addFirst_mid5;
		private static readonly JMethod addLast_mid6;
		private static readonly JMethod descendingIterator_mid7;
		private static readonly JMethod element_mid8;
		private static readonly JMethod getFirst_mid9;
		private static readonly JMethod getLast_mid10;
		private static readonly JMethod offer_mid11;
		private static readonly JMethod offerFirst_mid12;
		private static readonly JMethod offerLast_mid13;
		private static readonly JMethod peekFirst_mid14;
		private static readonly JMethod peekLast_mid15;
		private static readonly JMethod pollFirst_mid16;
		private static readonly JMethod pollLast_mid17;
		private static readonly JMethod removeFirst_mid18;
		private static readonly JMethod removeFirstOccurrence_mid19;
		private static readonly JMethod removeLast_mid20;
		private static readonly JMethod removeLastOccurrence_mid21;
		private static readonly JMethod add_mid22;
		private static readonly JMethod remove_mid23;
		private static readonly JMethod clear_mid24;
		private static readonly JMethod contains_mid25;
		private static readonly JMethod isEmpty_mid26;
		private static readonly JMethod size_mid27;
		private static readonly JMethod toArray_mid28;
		private static readonly JMethod toArray_mid29;
		private static readonly JMethod addAll_mid30;
		private static readonly JMethod iterator_mid31;
		/// <summary>
		/// Runs Java's no-argument constructor, which gives an empty deque.
		/// </summary>
		public ConcurrentLinkedDeque() : base(ctor0) {}
		/// <summary>
		/// Java copies the elements of arg0 in that collection's iteration order, and throws
		/// NullPointerException if the collection or any of its elements is null.
		/// </summary>
		public ConcurrentLinkedDeque(Collection arg0) : base(ctor1, arg0) {}
		/// <summary>
		/// Lets a subclass choose another constructor handle, so args must match that handle's
		/// descriptor in count, order and type.
		/// </summary>
		protected ConcurrentLinkedDeque(JConstructor ctr, params object[] args) : base(ctr, args) {}
		/// <summary>
		/// Binds to an existing Java object instead of running a constructor handle.
		/// </summary>
		public ConcurrentLinkedDeque(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// Two Java remove overloads exist: this one binds "()Ljava/lang/Object;", and
		/// remove(Object) binds the boolean form, so keep each handle paired with its own
		/// signature.
		/// </summary>
		public virtual java.lang.Object remove() {
			return new java.lang.Object(remove_mid0.CallObject(this));
		}
		/// <summary>
		/// In Java, pop is removeFirst and push is addFirst, so both act at the head. For example,
		/// push(a), then push(b), then pop() returns b.
		/// </summary>
		public virtual java.lang.Object pop() {
			return new java.lang.Object(pop_mid1.CallObject(this));
		}
		public virtual void push(java.lang.Object arg0) {
			push_mid2.CallVoid(this, arg0);
		}
		public virtual java.lang.Object poll() {
			// Null results are wrapped without checks; callers must look inside the wrapper to see
			// whether poll or peek found an element.
			return new java.lang.Object(poll_mid3.CallObject(this));
		}
		/// <summary>
		/// Returns the head without removing it, while poll removes it.
		/// </summary>
		public virtual java.lang.Object peek() {
			return new java.lang.Object(peek_mid4.CallObject(this));
		}
		/// <summary>
		/// Java's deque rejects null elements, so passing a null here makes the Java method throw
		/// NullPointerException. Both add methods return nothing.
		/// </summary>
		public virtual void addFirst(java.lang.Object arg0) {
			addFirst_mid5.CallVoid(this, arg0);
		}
		public virtual void addLast(java.lang.Object arg0) {
			addLast_mid6.CallVoid(this, arg0);
		}
		public virtual Iterator descendingIterator() {
			// Both iterators are exposed through the generic IteratorJNIImpl adapter.
			return new IteratorJNIImpl(descendingIterator_mid7.CallObject(this));
		}
		/// <summary>
		/// On an empty deque, element, getFirst and getLast make Java throw NoSuchElementException,
		/// unlike the peek methods, which return null.
		/// </summary>
		public virtual java.lang.Object element() {
			return new java.lang.Object(element_mid8.CallObject(this));
		}
		public virtual java.lang.Object getFirst() {
			return new java.lang.Object(getFirst_mid9.CallObject(this));
		}
		public virtual java.lang.Object getLast() {
			return new java.lang.Object(getLast_mid10.CallObject(this));
		}
		/// <summary>
		/// The Java deque is unbounded, so offer, offerFirst and offerLast return true for any
		/// non-null element. The boolean is forwarded unchanged.
		/// </summary>
		public virtual bool offer(java.lang.Object arg0) {
			return offer_mid11.CallBoolean(this, arg0);
		}
		public virtual bool offerFirst(java.lang.Object arg0) {
			return offerFirst_mid12.CallBoolean(this, arg0);
		}
		public virtual bool offerLast(java.lang.Object arg0) {
			return offerLast_mid13.CallBoolean(this, arg0);
		}
		public virtual java.lang.Object peekFirst() {
			return new java.lang.Object(peekFirst_mid14.CallObject(this));
		}
		public virtual java.lang.Object peekLast() {
			return new java.lang.Object(peekLast_mid15.CallObject(this));
		}
		/// <summary>
		/// Takes from the head or the tail and yields a wrapped null when the deque is empty, in
		/// the same way as poll.
		/// </summary>
		public virtual java.lang.Object pollFirst() {
			return new java.lang.Object(pollFirst_mid16.CallObject(this));
		}
		public virtual java.lang.Object pollLast() {
			return new java.lang.Object(pollLast_mid17.CallObject(this));
		}
		public virtual java.lang.Object removeFirst() {
			return new java.lang.Object(removeFirst_mid18.CallObject(this));
		}
		/// <summary>
		/// Java compares with equals and removes only the match nearest the head.
		/// removeLastOccurrence searches from the tail, so on [a, b, a] it leaves [a, b].
		/// </summary>
		public virtual bool removeFirstOccurrence(java.lang.Object arg0) {
			return removeFirstOccurrence_mid19.CallBoolean(this, arg0);
		}
		public virtual java.lang.Object removeLast() {
			return new java.lang.Object(removeLast_mid20.CallObject(this));
		}
		public virtual bool removeLastOccurrence(java.lang.Object arg0) {
			return removeLastOccurrence_mid21.CallBoolean(this, arg0);
		}
		public override bool add(java.lang.Object arg0) {
			return add_mid22.CallBoolean(this, arg0);
		}
		/// <summary>
		/// In Java this behaves as removeFirstOccurrence.
		/// </summary>
		public override bool remove(java.lang.Object arg0) {
			return remove_mid23.CallBoolean(this, arg0);
		}
		public override void clear() {
			clear_mid24.CallVoid(this);
		}
		public override bool contains(java.lang.Object arg0) {
			return contains_mid25.CallBoolean(this, arg0);
		}
		public override bool isEmpty() {
			return isEmpty_mid26.CallBoolean(this);
		}
		/// <summary>
		/// Java counts the elements by walking the deque, so the cost grows with its length. The
		/// result can be out of date if other threads change the deque during the walk.
		/// </summary>
		public override int size() {
			return size_mid27.CallInt(this);
		}
		public override java.lang.Object[] toArray() {
			// The double cast goes through object because C# cannot convert the Elements array to
			// java.lang.Object[] directly; it fails at run time if the element type does not
			// match.
			return (java.lang.Object[]) (object) new JObjectArray(toArray_mid28.CallObject(this)).Elements;
		}
		public override java.lang.Object[] toArray(java.lang.Object[] arg0) {
			// The array argument is handed to Java, which decides whether to fill it or allocate a
			// new one; the result is always copied from the returned reference.
			return (java.lang.Object[]) (object) new JObjectArray(toArray_mid29.CallObject(this, new object[] { arg0 })).Elements;
		}
		/// <summary>
		/// Java throws IllegalArgumentException when arg0 is this same deque. Otherwise it appends
		/// the elements at the tail in arg0's order.
		/// </summary>
		public override bool addAll(Collection arg0) {
			return addAll_mid30.CallBoolean(this, arg0);
		}
		/// <summary>
		/// Java's iterator runs from head to tail, and descendingIterator runs from tail to head.
		/// Both are weakly consistent, so they never throw ConcurrentModificationException.
		/// </summary>
		public override Iterator iterator() {
			return new IteratorJNIImpl(iterator_mid31.CallObject(this));
		}
		/// <summary>
		/// A wrong name or descriptor here fails type initialization, and every later use of the
		/// class then throws.
		/// </summary>
		static ConcurrentLinkedDeque() {
			// JNI names classes with slashes, not dots.
			clazz = JClass.ForName("java/util/concurrent/ConcurrentLinkedDeque");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/util/Collection;)V");
			remove_mid0 = clazz.GetMethod("remove", "()Ljava/lang/Object;");
			pop_mid1 = clazz.GetMethod("pop", "()Ljava/lang/Object;");
			push_mid2 = clazz.GetMethod("push", "(Ljava/lang/Object;)V");
			poll_mid3 = clazz.GetMethod("poll", "()Ljava/lang/Object;");
			peek_mid4 = clazz.GetMethod("peek", "()Ljava/lang/Object;");
			addFirst_mid5 = clazz.GetMethod("addFirst", "(Ljava/lang/Object;)V");
			addLast_mid6 = clazz.GetMethod("addLast", "(Ljava/lang/Object;)V");
			descendingIterator_mid7 = clazz.GetMethod("descendingIterator", "()Ljava/util/Iterator;");
			element_mid8 = clazz.GetMethod("element", "()Ljava/lang/Object;");
			getFirst_mid9 = clazz.GetMethod("getFirst", "()Ljava/lang/Object;");
			getLast_mid10 = clazz.GetMethod("getLast", "()Ljava/lang/Object;");
			offer_mid11 = clazz.GetMethod("offer", "(Ljava/lang/Object;)Z");
			offerFirst_mid12 = clazz.GetMethod("offerFirst", "(Ljava/lang/Object;)Z");
			offerLast_mid13 = clazz.GetMethod("offerLast", "(Ljava/lang/Object;)Z");
			peekFirst_mid14 = clazz.GetMethod("peekFirst", "()Ljava/lang/Object;");
			peekLast_mid15 = clazz.GetMethod("peekLast", "()Ljava/lang/Object;");
			pollFirst_mid16 = clazz.GetMethod("pollFirst", "()Ljava/lang/Object;");
			pollLast_mid17 = clazz.GetMethod("pollLast", "()Ljava/lang/Object;");
			removeFirst_mid18 = clazz.GetMethod("removeFirst", "()Ljava/lang/Object;");
			removeFirstOccurrence_mid19 = clazz.GetMethod("removeFirstOccurrence", "(Ljava/lang/Object;)Z");
			removeLast_mid20 = clazz.GetMethod("removeLast", "()Ljava/lang/Object;");
			removeLastOccurrence_mid21 = clazz.GetMethod("removeLastOccurrence", "(Ljava/lang/Object;)Z");
			add_mid22 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
			remove_mid23 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
			clear_mid24 = clazz.GetMethod("clear", "()V");
			contains_mid25 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
			isEmpty_mid26 = clazz.GetMethod("isEmpty", "()Z");
			size_mid27 = clazz.GetMethod("size", "()I");
			toArray_mid28 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
			// The second toArray takes the array as its only parameter and returns an array, which
			// matches the explicit object[] passed in toArray(arg0).
			toArray_mid29 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
			addAll_mid30 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
			iterator_mid31 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
		}
	}
}
