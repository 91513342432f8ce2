/// <summary>
/// Two-value setting; Standard is zero, so an uninitialized value reads as Standard.
/// </summary>
internal enum CornerRadiusMode
{
	Standard = 0,
	Extended = 1
}
