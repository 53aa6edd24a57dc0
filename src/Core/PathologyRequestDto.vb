Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Carries one pathology request between the page and MicroBiologyBLL. Nothing here checks
    ''' values; an empty Pdcode or PrSlno is stored as NULL, which marks a request made outside a
    ''' procedure request.
    ''' </summary>
    Public Class PathologyRequestDto
        Public Property PatientNo As String
        Public Property Ipno As String
        Public Property DoctorCode As String
        Public Property Pdcode As String
        Public Property PrSlno As String
        Public Property History As String
        Public Property RadioFindngs As String
        Public Property Endoscopy As String
        Public Property ClinicalDiagnsis As String
        ''' <summary>
        ''' Left at its default value, midnight of 1 January of year 1, it is saved as NULL rather
        ''' than as that date.
        ''' </summary>
        Public Property OperationDate As Date
        Public Property Specimen As String
        Public Property SpecimenOne As String
        Public Property SpecimenTwo As String
        Public Property SpecimenThree As String
        Public Property SpecimenFour As String
        Public Property SpecimenFive As String
        Public Property SpecimenSix As String
        Public Property SpecimenSeven As String
        Public Property SpecimenEight As String
        Public Property SpecimenNine As String
        Public Property Comments As String
    End Class
End Namespace
