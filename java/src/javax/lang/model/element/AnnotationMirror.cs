/*
 * An annotation instance, given as its type and a map of the element values set explicitly.
 */
using java.util;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface AnnotationMirror
	{
		javax.lang.model.type.DeclaredType getAnnotationType();
		java.util.Map getElementValues();
	}
}
