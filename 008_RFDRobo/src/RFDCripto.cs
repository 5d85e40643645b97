// RFDCripto: the namespace of the program's own cipher of hidden strings (as the library's Cripto and
// Criptografia). EmailOutlookXML only imports it (using RFDCripto;) and calls none of its members, so it
// holds none: no decoder is written.
namespace RFDCripto
{
}
