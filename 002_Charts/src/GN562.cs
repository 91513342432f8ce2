internal enum HashMode
{
	Standard = 0,
	Extended = 1
}
