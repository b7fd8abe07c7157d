' Holds the client's configuration records as nested value types: user login and certificate data,
' institution billing data, a very wide SuRec of numbered and named option strings, and
' BaseListRecord, which groups newer per-area settings into small sub-structures. Most members are
' plain fields filled elsewhere. The logic sits in read-only properties that derive a flag or
' value on every read, usually by splitting a comma-, slash- or space-delimited option string and
' testing one field. The only state shared across records is one lazily created INI reader.
' Because these are Structures, assigning one copies its fields, while the arrays, dictionaries
' and class instances inside stay shared between copies.
Imports System.Drawing
Imports ConvenientLib.Common
Imports ConvenientLib.Common.IniFiles

Public Class clsVarSetup

    ''' <summary>
    ''' Shared by every record and read only by UsePatientBarcodePrint. Lazy builds the path and
    ''' constructs the reader on first use, not when the type loads. Lazy's default thread-safety
    ''' mode runs the factory once even if several threads touch it first. The path joins the
    ''' application base directory with the INI name, so it does not depend on the current working
    ''' directory.
    ''' </summary>
    Private Shared _iniLazy As Lazy(Of IniFileEx) = New Lazy(Of IniFileEx)(Function()
                                                                              Dim iniPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuClient.ini")
                                                                              Return New IniFileEx(iniPath)
                                                                          End Function)

    ''' <summary>
    ''' Describes one table or view to create: its database, table name and data directory. The
    ''' five-argument form also flags it as a view and names the table the view selects from. Inside
    ''' a Structure, fields declared with Dim are Public.
    ''' </summary>
    Public Structure CreateTableRecord
        Dim Database, TableName, DataDir As String    '년도별로경과기록테이블생성
        Dim isView As Boolean
        Dim selectTable As String
        ''' <summary>
        ''' With the three-argument form, isView keeps its default False and selectTable stays
        ''' Nothing, so code that reads these gets a plain-table description.
        ''' </summary>
        Sub New(database As String, tableName As String, dataDir As String)
            Me.Database = database
            Me.TableName = tableName
            Me.DataDir = dataDir
        End Sub
        ''' <summary>
        ''' Sets all five fields. selectTable is only meaningful alongside isView = True, though
        ''' nothing here enforces that pairing.
        ''' </summary>
        Sub New(database As String, tableName As String, dataDir As String, isView As Boolean, selectTable As String)
            Me.Database = database
            Me.TableName = tableName
            Me.DataDir = dataDir
            Me.isView = isView
            Me.selectTable = selectTable
        End Sub
    End Structure

    ''' <summary>
    ''' One status row: a numeric Auto key, identifying and period strings, and for each of insert,
    ''' update and discontinue a parallel date, user, sign and certificate string, plus three spare
    ''' Etc strings.
    ''' </summary>
    Public Structure pStatusRecord
        Dim Auto As Double
        Dim Index, Chart, Status, sDate, eDate, Dc As String
        Dim inDate, upDate, dcDate As String
        Dim inUser, upUser, dcUser As String
        Dim inSign, upSign, dcSign As String
        Dim inCert, upCert, dcCert As String
        Dim Etc1, Etc2, Etc3 As String
        ''' <summary>
        ''' Sets every string to "" and Auto to 0. A fresh structure has its strings at Nothing
        ''' instead. VB's = comparison treats Nothing and "" alike, but calling an instance member
        ''' such as .Length or .Trim on Nothing throws. Call this before code that calls string
        ''' methods on these fields directly.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Index = ""
            Chart = ""
            Status = ""
            sDate = ""
            eDate = ""
            Dc = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inSign = ""
            upSign = ""
            dcSign = ""
            inCert = ""
            upCert = ""
            dcCert = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Profile of the signed-in user: credentials, department and room, certificate details, access
    ''' rights kept as strings, and spare Etc slots. MeditongId is its only member with logic.
    ''' Copying the record copies every string and flag, but certLib is an Object reference, so
    ''' copies share whatever object it points to.
    ''' </summary>
    Public Structure userRecord
        Dim ID As String '사용자ID 
        Dim Pass As String '사용자 Password
        Dim Bu As String '사용자 부서
        Dim SeBu As String '사용자 세부부서
        Dim Jinchal As String '사용자 진료실
        Dim Name As String '사용자 이름
        Dim Jungji As String '사용자 직급/직위
        Dim Part As String '사용자 과
        Dim Sign As String '사용자 Signature Key
        Dim signPath As String ' 사용자 SignPath
        Dim Etc1 As String   '2012-06-15 추가
        Dim Etc2 As String ' 봉직의 철회
        Dim inDate As String '100906 입력일자 추가
        Dim reDate As String ' 2013 02 비밀번호 90트 5 입력
        Dim pwDate As String ' 이전 비밀번호 재사용 제한 5개
        Dim Etc3 As String '0 -- 사용자 1 --업체관리자 
        Dim Etc4 As String '1 -- 210521 메뉴별 버전관리
        Dim Etc5 As String 'VPN사용자 SSL처리
        Dim certID As String '인증서 아이디
        Dim certPass As String '인증서 암호
        Dim certDN As String '인증서 DN
        Dim certSSN As String '인증서 고유번호
        Dim certStatus As String 'NON 없음 OK 정상 LOCK Lock NotValid 갱신
        Dim certSymd As String '시작일
        Dim certEymd As String '종료일
        Dim certNumber As String '인증서번호
        Dim certDate As String '발급일시
        ''' <summary>
        ''' Integer, so an unset record reads 0 here rather than Nothing, unlike the string fields
        ''' around it.
        ''' </summary>
        Dim certIndex As Integer '인덱스
        Dim certYes As Boolean '인증서저장여부
        Dim certSave As Boolean '인증서 패스워드 저장여부
        ''' <summary>
        ''' Declared As Object, so calls through it are late-bound. A copied userRecord refers to
        ''' the same object, not a new one.
        ''' </summary>
        Dim certLib As Object '인증서 인증 Lib
        Dim Lock As String
        Dim lockDate As String
        Dim All As String
        Dim aSelect As String
        Dim aInsert As String
        Dim aUpdate As String
        Dim aDelete As String
        Dim aPrint As String
        Dim authIndex As String
        ''' <summary>
        ''' Boolean flag next to the string-valued ReadingAuth field below. The two are separate
        ''' storage and are not kept in step by this structure.
        ''' </summary>
        Dim EMRReadingAuth As Boolean
        Dim prevPass As String
        Dim Ymd As String
        Dim inManager As String
        Dim upManager As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        Dim ReadingAuth As String

        Dim signExist As Boolean
        Dim signFile As String
        Dim empCode As String
        Dim empName As String
        Dim empMeonheo As String

        ''' <summary>
        ''' Alias over Etc8 with no storage of its own. Reading it returns whatever was last written
        ''' to Etc8, and writing Etc8 is the only way to change it.
        ''' </summary>
        ReadOnly Property MeditongId As String
            Get
                Return Me.Etc8
            End Get
        End Property
        ''' <summary>
        ''' logAuto and plogAuto are Doubles like pStatusRecord.Auto, so numeric keys from that
        ''' record can be stored without conversion.
        ''' </summary>
        Dim logAuto As Double
        Dim plogAuto As Double
    End Structure

    ''' <summary>
    ''' Certificate subset with the same field names and types as the matching members of
    ''' userRecord, so values can be copied field by field between the two.
    ''' </summary>
    Public Structure EMRCertRecord
        Dim certID As String '인증서 아이디
        Dim certPass As String '인증서 암호
        Dim certDN As String '인증서 DN
        Dim certNumber As String '인증서번호
        Dim certIndex As Integer '인덱스
        Dim certYes As Boolean '인증서저장여부
        Dim certSave As Boolean '인증서 패스워드 저장여부
        Dim certLib As Object '인증서 인증 Lib
    End Structure

    ''' <summary>
    ''' Institution-level data: identifiers, names, contact, licence and bank details, and EDI
    ''' credentials, followed by kSetup1 through kSetup100 as untyped string option slots. Only a
    ''' few slots carry comments, and the format of each is decided by the code that reads it.
    ''' </summary>
    Public Structure KwaSuRec
        '문서번호관련
        Dim Yoyangno As String '요양기관기호 1
        Dim SYoyangNo As String '기관번호    2    
        Dim Myung1 As String '개설기관명1  3
        Dim Myung2 As String '개설기관명2  4
        Dim SangHo As String '수가명칭    10
        Dim Daepyo As String '대표자      11
        Dim SaupNo As String '사업자등록번호      12
        Dim TelNo As String   '전화번호 14  
        Dim FaxNo As String   '팩스번호 15
        Dim EmailAddr As String
        Dim PostNo As String  '우편번호  16
        Dim Address As String '주소      17 
        Dim JaboJongbyul As String '자보종별    A1 
        Dim Boho As String
        Dim Name As String '수진자 Name    
        Dim MyunHeoNo As String '면허번호
        Dim Sahoiyn As String '사회보험유무
        Dim Yaksayn As String '약사면허 유무
        Dim Kwamok As String '과목
        Dim EdiID As String
        Dim EdiKey As String
        Dim EdiIngam As String '0 인증 1 미인증
        Dim EdiAcceptID As String
        Dim ChungName As String '세금계산서 수령자명
        Dim ChungJuminNo As String
        ''' <summary>
        ''' Fdd and the bank fields are plain strings with no parsing here.
        ''' </summary>
        Dim Fdd As String
        Dim BankNo As String
        Dim Bank As String
        Dim BankName As String
        ''' <summary>
        ''' Every kSetup slot is a String that starts as Nothing. The = operator treats that as "",
        ''' but calling a method on an unset slot throws.
        ''' </summary>
        Dim kSetup1 As String
        Dim kSetup2 As String
        Dim kSetup3 As String '개별출력 : Yes ,No
        Dim kSetup4 As String
        Dim kSetup5 As String
        Dim kSetup6 As String '종합병원 : Yes, No
        Dim kSetup7 As String
        Dim kSetup8 As String
        Dim kSetup9 As String
        Dim kSetup10 As String
        Dim kSetup11 As String
        Dim kSetup12 As String
        Dim kSetup13 As String
        Dim kSetup14 As String
        Dim kSetup15 As String
        Dim kSetup16 As String
        Dim kSetup17 As String
        Dim kSetup18 As String
        Dim kSetup19 As String
        Dim kSetup20 As String
        Dim kSetup21 As String
        Dim kSetup22 As String
        Dim kSetup23 As String
        Dim kSetup24 As String
        Dim kSetup25 As String
        Dim kSetup26 As String
        Dim kSetup27 As String
        Dim kSetup28 As String
        Dim kSetup29 As String
        Dim kSetup30 As String
        Dim kSetup31 As String
        Dim kSetup32 As String
        Dim kSetup33 As String
        Dim kSetup34 As String
        Dim kSetup35 As String
        Dim kSetup36 As String
        Dim kSetup37 As String
        Dim kSetup38 As String
        Dim kSetup39 As String
        Dim kSetup40 As String
        Dim kSetup41 As String
        Dim kSetup42 As String
        Dim kSetup43 As String
        Dim kSetup44 As String
        Dim kSetup45 As String
        Dim kSetup46 As String
        ''' <summary>
        ''' kSetup47 and kSetup48 are described by their own comments; the remaining slots have no
        ''' meaning fixed in this structure.
        ''' </summary>
        Dim kSetup47 As String '기타1:우측용량
        Dim kSetup48 As String '기타2: 5회수술
        Dim kSetup49 As String
        Dim kSetup50 As String
        Dim kSetup51 As String
        Dim kSetup52 As String
        Dim kSetup53 As String
        Dim kSetup54 As String
        Dim kSetup55 As String
        Dim kSetup56 As String '100% 일부감면
        Dim kSetup57 As String '100% 일부감면
        Dim kSetup58 As String
        Dim kSetup59 As String
        Dim kSetup60 As String
        Dim kSetup61 As String
        Dim kSetup62 As String
        Dim kSetup63 As String
        Dim kSetup64 As String
        Dim kSetup65 As String
        Dim kSetup66 As String
        Dim kSetup67 As String
        Dim kSetup68 As String
        Dim kSetup69 As String
        Dim kSetup70 As String
        Dim kSetup71 As String
        Dim kSetup72 As String
        Dim kSetup73 As String
        Dim kSetup74 As String
        Dim kSetup75 As String
        Dim kSetup76 As String
        Dim kSetup77 As String
        Dim kSetup78 As String
        Dim kSetup79 As String
        Dim kSetup80 As String
        Dim kSetup81 As String
        Dim kSetup82 As String
        Dim kSetup83 As String
        Dim kSetup84 As String
        Dim kSetup85 As String
        Dim kSetup86 As String
        Dim kSetup87 As String
        Dim kSetup88 As String
        Dim kSetup89 As String
        Dim kSetup90 As String
        Dim kSetup91 As String
        Dim kSetup92 As String
        Dim kSetup93 As String
        Dim kSetup94 As String
        Dim kSetup95 As String
        Dim kSetup96 As String
        Dim kSetup97 As String
        Dim kSetup98 As String
        Dim kSetup99 As String
        Dim kSetup100 As String
    End Structure

    ''' <summary>
    ''' Main option record. Numbered SetupN slots are strings whose format varies per slot, and
    ''' several later slots are comma-separated lists parsed by the properties further down. Numbers
    ''' are not contiguous and some are declared in later groups; Setup233, for example, is declared
    ''' after the property that reads it. Find a slot by its name, not by its position. Fields
    ''' declared with Dim or Public behave the same: both are public.
    ''' </summary>
    Public Structure SuRec
        Dim HosName As String '기관명
        Dim Local As String '지역
        Dim CityYn As Boolean '도시건설가산
        Dim HanbangYn As Boolean '한방
        Dim HanLocalYn As Boolean '한방 도서산간벽지 가산율
        Dim NonYn As Boolean '없음()
        Dim PassYn As Boolean '암호사용여부 비밀번호사용여부
        ''' <summary>
        ''' Stored as plain text in the record, and PassYn above is a separate flag that nothing
        ''' here ties to it.
        ''' </summary>
        Dim PassWord As String '비밀번호 Password
        Dim JDaegi As String '전산수납등록할 일자
        Dim IbwonYn As Boolean '입원실있음
        Dim Jaboyn As Boolean '자보
        Dim SanjaeYn As Boolean '산재
        Dim JaboPer As String '자보 건설개월수
        Dim IlbanPer As String '일반 건설개월
        ''' <summary>
        ''' Stored as a string code; the rounding itself is done by whichever code reads it.
        ''' </summary>
        Dim KumakRound As String '원단위절사 변수 1->만원 2->백만원
        Dim Yewe As String '진료예약문자메세지
        Dim PMagam As String
        Dim SMagam As String
        Dim InfoYn As Boolean ' 진료환자정보 변경
        Dim InfoJW01 As Boolean ' 진료환자정보 주민번호 수정
        Dim SnEntryYn As Boolean '처방전입력
        Dim ttsYn As Boolean '스마트 눈
        Dim MisDir As String '문서원장
        Dim JinryoDir As String '지출원장
        Dim ChungDir As String '청구원장
        Dim DDDir As String '지출결의
        Dim KichoDir As String '기초 검사
        Dim GdiskDir As String
        Dim DiskDir As String '살제DB
        Dim EdiDir As String '청구예상금액 경로
        Dim EdiSendDir As String
        Dim EdiAcceptDir As String
        Dim ChurbangPrtProg As String '2000,2100 출력방식을 이용하는 경우 Print Program 이름
        Dim Gigan As String '처방전 역일
        ''' <summary>
        ''' KichoGum0 through KichoGum9 are ten parallel string slots with no parsing here.
        ''' </summary>
        Dim KichoGum0 As String
        Dim KichoGum1 As String
        Dim KichoGum2 As String
        Dim KichoGum3 As String
        Dim KichoGum4 As String
        Dim KichoGum5 As String
        Dim KichoGum6 As String
        Dim KichoGum7 As String
        Dim KichoGum8 As String
        Dim KichoGum9 As String
        Dim DDDispYN As Boolean '전산의약품관리대장
        Dim WeekChurbang As String
        Dim YakukYn As Boolean '약국사용여부
        Dim JusasilYn As Boolean '주사실사용여부
        Dim GumsasilYn As Boolean '검사실사용여부
        Dim IhakYn As Boolean    ' 이학요법실 사용여부
        Dim XrayYn As Boolean    ' X-ray실 사용여부
        Dim PandokYn As Boolean  ' 전산관리
        Dim JaegoYn As Boolean  ' 재고관리
        Dim InstallDate As String
        Dim CheckDate As String
        Dim TongjiPrt As String
        Dim VitalPrt As String  ' Vital DataBase 출력
        Dim NursePrt As String  ' 간호기록일지
        Dim ToyakjusaPrt As String ' 낙상및 욕창평가스케일
        Dim TewonYoyakPrt As String '퇴원요약지 출력
        Dim ByungAllPrt As String ' 전체병력,전체증상 출력
        Dim PacsComplete As Boolean  ' PACS결과치
        ''' <summary>
        ''' Setup1 onward are plain strings. Some existing comments list two meanings separated by a
        ''' slash for one slot, and nothing in this structure chooses between them.
        ''' </summary>
        Dim Setup1 As String '환자리스트 출력여부
        Dim Setup3 As String '상병명->KCD / 성명(CHART)
        Dim Setup4 As String '상병명->KCD / 성명(DD)
        Dim Setup5 As String '상병명->KCD / 성명(CHUNG)
        Dim Setup6 As String '항코드->병원 수가코드 / 성명(GISG,SETUP,CHANGE)
        Dim Setup7 As String '항코드->병원 수가코드 / 성명(GISC,DDHANG)
        Dim Setup8 As String '항코드->병원 수가코드 / 성명(JINRYO)
        Dim Setup9 As String '항코드->병원 수가코드 / 성명(CHUNG)
        Dim Setup10 As String '항코드->병원 수가코드 / 성명(EDI)
        Dim Setup11 As String '수가코드->병원수가코드 / 수가코드->병원수가코드
        Dim Setup12 As String 'GISG,SETUP 수가명칭->병원수가명칭 / GISC,DDHANG수가명칭->병원수가명칭
        Dim Setup13 As String 'JINRYO 수가명칭->병원수가명칭 / CHUNG수가명칭->병원수가명칭
        Dim Setup14 As String 'EDI 수가명칭->병원수가명칭 / Chart 진료재료->병원수가재료
        Dim Setup15 As String '약가 보험수가->병원수가 / 의료종목
        Dim Setup16 As String '의료종목1-입원 / 의료종목2-외과 / 의료종목3-결핵 / 의료종목4-진단방사선 / 의료종목5-진단방사선 / 의료종목6-심전도
        Dim Setup17 As String '의료종목7-초음파 / 의료종목8-CT / 의료종목9-MRI / 의료종목10-이학요법 / 의료종목11-직동식투석 / 의료종목12-정액
        Dim Setup19 As String '보험구분코드1(GISG) / 보험구분코드1(GISC)
        Dim Setup20 As String '보험구분코드1(DDHANG) / 보험구분코드1(CHART)
        Dim Setup21 As String '보험구분코드1(EDI) / 보험구분코드1(JINRYO)
        Dim Setup22 As String '보험구분코드2(GISG) / 보험구분코드2(GISC)
        Dim Setup23 As String '보험구분코드2(DDHANG) / 보험구분코드2(CHART)        
        Dim Setup24 As String '보험구분코드2(EDI) / 보험구분코드2(JINRYO)
        Dim Setup29 As String '보험구분코드4(DDHANG) / 보험구분코드4(CHART)
        Dim Setup30 As String '보험구분코드4(EDI) / 보험구분코드4(JINRYO)
        Dim Setup31 As String '진료과목코드1(GISG) / 진료과목코드1(GISC)
        Dim Setup32 As String '진료과목코드1(DDHANG) / 진료과목코드1(CHART) / 
        Dim Setup34 As String '진료과목코드2(GISG) / 진료과목코드2(GISC)
        Dim Setup35 As String '진료과목코드2(DDHANG) / 진료과목코드2(CHART)
        Dim Setup38 As String ' 진료과목코드3(DDHANG) / 진료과목코드3(CHART)
        Dim Setup39 As String '진료과목코드3(EDI) / 진료과목코드3(JINRYO)
        Dim Setup40 As String '진료과목코드4(GISG) / 진료과목코드4(GISC) / 진료지원실명칭코드4(GISG)
        Dim Setup41 As String '진료과목코드4(DDHANG) / 진료과목코드4(CHART)
        Dim Setup42 As String '진료과목코드4(EDI) / 진료과목코드4(JINRYO) / 수가명칭->병원수가명칭
        Dim Setup43 As String '병원코드->요양기관기호 / 약가명칭->병원수가명칭 
        Dim Setup50 As String '원내처방->수가코드 / 수가명칭->병원수가명칭
        Dim Setup51 As String '진료과목(<=>병원과목) / 상병자료->병원상병 ( 입원 )
        Dim Setup52 As String '의료종목별세부산정특례구분 / 복지부코드->병원보험수가 ( 입원 )
        Dim Setup53 As String '보험수가->병원수가 / 수가코드->약가코드 
        Dim Setup54 As String '복지부코드->병원보험수가 / 보험수가->병원수가
        Dim Setup55 As String '활력징후 / 타구과 타과
        Dim Setup58 As String '1(WARD) / 병동명칭->병원병동
        Dim Setup59 As String '검사실 검사결과영문명칭->사용자가 사용하는 검사명
        Dim Setup60 As String '검사실 0(처/결) / 검사실 1(검사)
        Dim Setup62 As String 'Gisg 1(전송) / 조합원부담금->본인부담金
        Dim Setup63 As String '보험의료급여->보험의료 page 2010.10 진료협력 Setup62->63
        Dim Setup64 As String '질병군->질병군 2010.10 진료협력 Setup63->64
        Dim Setup65 As String '전출사유->보험전출사유 2010.10 진료협력 Setup64->65
        Dim Setup66 As String '전사자료만( 1, 2) 2010.10 진료협력 Setup65->66
        Dim Setup67 As String '병확의뢰인용-ERCP / 관장병동구분
        Dim Setup68 As String '처방보조번호 시작 ~ 끝
        Dim Setup69 As String 'ALL,CMO별 처방보조번호 할당 ~ 끝
        Dim Setup71 As String '인터넷운영시 바로 전송 N / 진료비계산서및영수증
        Dim Setup72 As String '합계등급 / KIC가 영상의학에 속함
        Dim Setup73 As String '진료비계산서및영수증 / 원내$원외$전동후투약=N
        Dim Setup75 As String 'CT영상일련번호 시작~끝 / 보류약재구분코드 page 2009.5.5Setup74(사용안함)->75
        Dim Setup77 As String 'MRI영상일련번호 시작~끝 / 약국화면에서원내처방을원외처방적용여부 page 2009.5.5Setup76(사용안함)->77
        Dim Setup79 As String '초음파영상일련번호 시작~끝 / D.D -> 화면변경 page 2009.5.5Setup78(사용안함)->79
        Dim Setup83 As String '사용안함 page 2009.5.5Setup82(사용안함)->83
        Dim Setup84 As String '영문명병원용 page 2009.5.5Setup83(사용안함)->84
        Dim Setup85 As String '자체코드로 처방한 약제 CHART 전송 여부 / 포행전송화일경로
        Dim Setup86 As String '외과로 이첩시 EDI 대상여부 / 진찰료계산시 분할대상
        Dim Setup87 As String '일반영수증 변환 / 의우회선
        Dim Setup91 As String '일반영수증 변환 / 프로그램개발일자(2003.01.14변환)
        Dim Setup92 As String '일반영수증 변환 / GOP (외래만 사용)
        Dim Setup93 As String '일반영수증 변환 / 상병마스타폐기(0:사용안함,1:변환후사용안함)
        Dim Setup94 As String '일반영수증 변환 / C파일구조변환(0:사용안함,1:변환구조)
        Dim Setup95 As String '일반영수증 변환 / 본인부담금(Y/N)
        Dim Setup96 As String '일반영수증 변환 / 대손금sign(대손금sign)
        Dim Setup97 As String '일반영수증 변환 / 조합원부담금sign(조합원부담금sign)
        Dim Setup98 As String '일반영수증 변환 / 징수금(징수금구분분리사용유무)
        Dim Setup100 As String '일반영수증 변환 / 약가수급초과금(약가수급초과금)
        Dim Setup101 As String '일반영수증 변환 / 급여(산정특례포함 )봉사료용봉사(봉사료)
        Dim Setup102 As String '일반영수증 변환 / 급여金조합원+공단+100%+(50 외상환급금 ) +봉사료+70%suSign
        Dim Setup103 As String '일반영수증 변환 / 비급여
        Dim Setup104 As String '일반영수증 변환 / 외상금본인부담금대불
        Dim Setup105 As String '일반영수증 변환 / 환수금 환수금)
        Dim Setup106 As String '일반영수증 변환 / 전자보험증사용list사용구분
        Dim Setup107 As String '일반영수증 변환 / 영수증상단발행번호사용유무(사전처방의뢰서의뢰서번호사용유무)
        Dim Setup108 As String '일반영수증 변환 / 장기처방란-검사처방錠剤 내외탕 산제 연고제 로션 excel 전산집계표서식(엑셀전산집계표서식)
        Dim Setup110 As String '일반영수증 변환 / 약물엑셀전송문자전송약명칭(용량제외)
        Dim Setup111 As String '일반영수증 변환 / 약품코드 약재코드
        Dim Setup112 As String '일반영수증 변환 / 약물카드 진료영수증구분
        Dim Setup113 As String '일반영수증 변환 / 약물카드명칭카드방향쪽지처방포맷(종이장)
        Dim Setup115 As String '일반영수증 변환 / 영수증출력진찰료전체합계등급합계진찰료시계
        Dim Setup116 As String '일반영수증 변환 / 토요일비용식수(투석수납화면)
        Dim Setup117 As String '일반영수증 변환 / 초.재진일경우에만 활력출력 C파일우울증(vital)척도문제풀기출력구분
        Dim Setup119 As String '일반영수증 변환 / 수납확인란-질병명출력제목출력영수증수납확인란-질병명 과건수가명칭
        Dim Setup120 As String '일반영수증 변환 / 출력완료후신환자선택및감면구분화면 처방전상병입력 자동학달력전산의약품관리
        Dim Setup121 As String '지수연계서식1
        Dim Setup122 As String '지수연계서식2
        Dim Setup123 As String '지수연계서식3
        Dim Setup124 As String '수납달력생성기간
        Dim Setup125 As String '24시간보험전산지급
        Dim Setup126 As String '상병인정기간
        Dim Setup127 As String '약가처리
        Dim Setup128 As String '일수계산
        Dim Setup129 As String '서식설정-처방전
        Dim Setup130 As String '진단명(영문)
        Dim Setup131 As String 'S PASS : 2면이상
        Dim Setup132 As String 'M PASS : 동일명칭 수가 중복 체크
        Dim Setup133 As String '연계처방
        Dim Setup134 As String '처방전일 계산 관련 제외 약물 집단 2009.06.18
        Dim Setup136 As String '해외교류환불방법 2009.12
        Dim Setup137 As String '해외교류본인부담금 2009.12
        Dim Setup138 As String '경옥고 3월,4월,10월,11월 한시 수가인하
        Dim Setup139 As String 'Setup138 Comment
        Dim Setup140 As String '관리센터
        Dim Setup141 As String '서식설정-종류(ReceiptList)
        Dim Setup142 As String 'HIV진료약사례관리료 인하 2015.06.24~2016.07.31
        Dim Setup143 As String 'HIV진료약사례관리료 처방전관리
        Dim Setup144 As String 'KIOSK사용여부(입원Kiosk, 접수Kiosk)
        Dim Setup146 As String 'Kiosk상태
        Dim Setup147 As String 'Form경로
        ''' <summary>
        ''' Setup150 through Setup153 carry comments placed on separate lines. Setup153 is the slot
        ''' read by UseEMR further down.
        ''' </summary>
        Dim Setup150 As String
        ' 출력모드
        Dim Setup152 As String '청구소견서
        ' 행위재료검색
        ' EMR 사용여부
        Dim Setup153 As String
        Dim Setup154 As String '종류별사용자권한부여여부
        Dim Setup155 As String 'EMR Element사용여부
        ' ALL, CMO별 처방보조번호 할당 ~ MAX 2010.07.29
        Dim Setup156 As String
        Dim Setup158 As String 'EMR Sa Type사용여부
        Dim Setup161 As String '외래환자입력할때,의료종목별구분자료
        Dim Setup162 As String '다빈도각과들마스터에다가추가해서 명칭을 기다려주자.
        ' 2014.01.14 설정화면 변경
        Dim Setup163 As String
        Dim Setup164 As String '전자처방전 사용 여부
        Dim Setup166 As String '2014년 1월 22일 EMR 전산 검사오더
        ' 확대 적용 설정- I(내시경검사실검사)
        Dim Setup167 As String '2014년 1월 23일 EMR 전산 검사오더
        ' 확대 적용 설정- O(종합건진검사실검사)
        Dim Setup168 As String '2014년 1월 24일 EMR 전산 검사오더
        Dim Setup171 As String '1.의원구분 2.병원구분
        Dim Setup172 As String '2014 용법 분리 수납 3월 이전까지 A용법 A조제 구분하여 수납
        ' 2014년 1월 27일
        ' 기관 내 처방 사용 구분
        ' 1. 조제 처방만
        ' 2. 내원일 처방만.
        ' 3. 용법 처방만.
        Dim Setup173 As String '인터넷 만료일 설정
        Dim Setup174 As String '퇴원서식(입원전공통서식설정)
        Dim Setup175 As String '2014년 1월 29일 차후수정(Setup174+1)
        Dim Setup176 As String 'Kiosk 처방시 전송 Y이면 전송한다.
        Dim Setup177 As String 'Kiosk Pickup 구분 선택 P 이면 약 카드 출력 후 수납 수행.
        '2014년 2월 13일
        Dim Setup179 As String
        Dim Setup183 As String
        Dim Setup185 As String
        Dim Setup186 As String 'EMR
        Dim Setup187 As String
        Dim Setup188 As String
        Dim Setup190 As String '투여경로구분코드
        Dim Setup191 As String '74번째 필드 초기값 설정.
        '처방 묶음 청구시 전달 데이터 'L 설정 . 약 카드 상 용량 표시
        'C파일 구조 고도화
        Dim Setup192 As String
        Dim Setup193 As String
        Dim Setup194 As String
        Dim Setup195 As String
        Dim Setup196 As String
        Dim Setup197 As String
        Dim Setup198 As String
        Dim Setup199 As String
        Dim Setup202 As String
        ''' <summary>
        ''' The existing comment gives three values for one string slot; nothing in this structure
        ''' validates it against them.
        ''' </summary>
        Dim Setup203 As String 'True = W , F = Front , False = Base
        Dim Setup204 As String '검사실 전송 코드 번호 관리
        Dim Setup205 As String '2015 10 05
        Dim Setup206 As String
        Dim Setup207 As String
        Dim Setup208 As String
        Dim Setup209 As String
        Dim Setup210 As String
        Dim Setup218 As String 'MERS
        Dim Setup219 As String 'MERS
        Dim Setup220 As String 'MERS
        Dim Setup221 As String 'MERS
        Dim Setup222 As String

        '레트파일 생성여부(Rset)
        Dim Setup223 As String

        Dim Setup227 As String
        Dim Setup228 As String
        Dim Setup229 As String
        Dim Setup230 As String
        Dim Setup231 As String
        Dim Setup240 As String
        Dim Setup241 As String
        Dim Setup242 As String
        Dim Setup243 As String
        Dim Setup244 As String
        Dim Setup245 As String
        Dim Setup246 As String
        Dim Setup232 As String
        Dim Setup234 As String
        Dim Setup235 As String
        Dim Setup237 As String
        Dim Setup238 As String
        Dim Setup239 As String
        Dim Setup247 As String
        Dim Setup249 As String
        Dim Setup250 As String
        'Light 3.1

        Dim FirstChart As String 'CC,PI,Hx....1:Start,2:End
        Dim EntryFix As String '접수화면고정0:No 1:Fix
        Dim JisiPickup As String '약국지시약Pickup이면 사용
        Dim simsaInput As String '심사항목입력
        Dim UseChuna As String '추나행위확인(1,2한방)
        Dim GanhoGubun As String '1.정기간호 2.월별간호
        Dim NewByEntry As String '당일저장한 경과기록분류 By Entry화면에서 표시 '*1'
        'by entery 수정후 반영
        Dim NewJinchal As String '진료실에서 1번째 경과기록 표시 '*2'
        'Light 3.1
        Dim NewHJinchal As Boolean '1번째 경과기록만 insert mode 일경우 보임.
        Dim ChimguUse As Boolean '침구치료비계산   '*3'
        'light3.2
        Dim DrugBogoGubun As String '1.보건복지부에서 보내준 약품코드 사용 '*4
        '2.자체적으로 만든 약품코드 사용
        Dim JojeLockGubun As String
        Dim GanhoDESC As Boolean '간호사정내림차순 '*5'
        Dim TitleInfoSetting As Boolean '*7' 월별간호1회용 settind'신환/만기 1:계산 2: 검사없음
        Dim UseCommonForm As Boolean '공통서식사용' '*8'
        Dim UseMMSE As Boolean
        Dim YeyakNotAuto As Boolean '성명별 최초 조회시 환자리스트 자동조회 안함
        Dim ByEntryAlwaysShowDC As Boolean 'By Entry 리스트 떠 있을 경우에만 DC처방 보이기
        Dim UnLock_ActingData As Boolean '영수증시 입원처방의 액팅되거나 결과치가 존재한 항목을 변경할수 있는 지 여부
        Dim AutoRegist As Boolean '자동등록항목 사용여부
        ''' <summary>
        ''' The AR* strings accompany the AutoRegist Boolean above; only the Boolean is a true flag
        ''' here.
        ''' </summary>
        Dim ARinterlockP As String '자동등록항목 인터락 사용
        Dim ARtest As String '자동등록항목 검사실서브서비스테스트코드 사용 체크
        Dim ARykjupsu As String '자동등록항목 야간/공휴가산자동 구분체크
        Dim ARSaup As String '자동등록항목 사업자번호 구분체크

        Dim Kiosk As Boolean 'Kiosk사용여부 체크
        Dim KioskinterlockP As String 'Kiosk인터락 사용 체크
        Dim KioskGubun As String 'Kiosk 구분체크

        ''' <summary>
        ''' Three string fields declared on one line. All start as Nothing.
        ''' </summary>
        Dim DdocdocCertID, DdocdocCertPW, DdocdocCertEMRkey As String  '똑닥 사용

        Dim GumsaSebuLock As Boolean  '검사세부

        'precheck
        Dim preCheckUsing As Boolean ' precheck 사용
        Dim preCheckSite As String   ' precheck local or cloud
        Dim preCheckMethod As String ' precheck api or link
        Dim preCheckTest As Boolean  ' precheck test 사이트 ( local or cloud )
        Dim preCheckSelect As Boolean ' precheck 실행 후 환자 선택

        'tts
        Public ttsjin As String  ' tts 진찰료용
        Public ttsread As String ' tts 노트 읽기용

        '카카오비즈메시지
        Public KakaoBizMsgUse As String        ' 카카오비즈 메세지 서비스 사용 여부
        Public KakaoBizMsgProfileKey As String ' 카카오비즈 메세지 전달키

        ''' <summary>
        ''' True only when Setup84 equals "Y" ignoring case. If Setup84 is Nothing, ?. yields
        ''' Nothing, which VB's = treats as "", so the result is False instead of an exception.
        ''' Examples: "y" gives True; "N" or Nothing gives False.
        ''' </summary>
        Public ReadOnly Property UseEngSkName As Boolean
            Get
                Return Me.Setup84?.ToUpper = "Y"
            End Get
        End Property

        ''' <summary>
        ''' Same test as UseEngSkName, applied to Setup240: "Y" in any case gives True, and Nothing
        ''' gives False.
        ''' </summary>
        Public ReadOnly Property UseSign As Boolean
            Get
                Return Me.Setup240?.ToUpper = "Y"
            End Get
        End Property

        '약물보고
        Public ReadOnly Property UseJojeBogo As Boolean
            Get
                ' Exact comparison with no trimming or case handling. "1" gives True, while " 1"
                ' or Nothing gives False.
                Return DrugBogoGubun = "1"
            End Get
        End Property

        Public ReadOnly Property UseInfectReport As Boolean
            Get
                ' Takes the first comma field of YoungsuPrtProg and compares it with "Y" ignoring
                ' case. If YoungsuPrtProg is Nothing, the ?. short-circuits the index and ToUpper
                ' too, so the result is False. A value without a comma is its own field 0.
                ' Example: "y,Form1" gives True.
                Return Me.YoungsuPrtProg?.Split(","c)(0).ToUpper = "Y"
            End Get
        End Property

        '사업자 연계
        Dim ServerPath As String '20180320 서버경로 추가

        '처리방식 변경에 따른 변수 추가-- 20190508
        Dim UserDir As String     '폴더방식-폴더약지정
        Dim DBDir As String       'DB방식시 DB Server 경로
        Dim DBEtc As String       'DB이름+DB경로+DBID+DBPW
        Dim BackUpDir As String   '백업폴더경로
        Dim ChartPrt As String    '종이차트 출력 방식
        ''' <summary>
        ''' Field 0 of this comma list feeds UseInfectReport, so changing its layout changes that
        ''' flag.
        ''' </summary>
        Dim YoungsuPrtProg As String  '영수증 출력 방식
        Dim YoungsuPrt As String  '전산영수증출력폴더경로   소속기관형태|폴더경로
        ''' <summary>
        ''' ChurbangPrt and the other *Prt strings in this group are stored as loaded. None of them
        ''' is split by a property here.
        ''' </summary>
        Dim ChurbangPrt As String '전산처방전출력 처방구분
        '사진기능 추가
        Dim PhotoYn As Boolean    '사진사용 여부
        Dim PhotoDir As String    '사진 Directory
        Dim JinChalImage As String  '진찰노트 사진 Directory1
        Dim ChartImgDir As String '폴더약사용자 폴더방식이 CS일경우 CS클라이언트 사진폴더 지정
        '경옥고복용자 추가
        Dim RollprtYn As Boolean  '경옥고복용자 사용여부
        Dim RollprtUse As String  '경옥고복용자 사용 구분 및 경옥고 복용자 명칭
        Dim RollprtSet As String  '경옥고복용자 사전설정( 한달, 1일,시작일,종료일단위 및) 및 시작일및 종료일
        Dim RollOnlyHCodeExists As Boolean '경옥고복용자 - 의료기관코드 사용 유무
        Dim RollPrt As String     '경옥고 필터링
        '진찰노트용 검진정보 추가
        Dim Jinys As Boolean      '비교사용 추가
        Dim Jinsk As Boolean      '신규사용 추가
        Dim Jinmc As Boolean      '매출사용 추가
        'Capture Card 추가
        Dim CaptureYn As Boolean  'Capture Card 사용 유무
        Dim CapComPort As String  'Capture Card ComPort
        Dim CapDir As String      'Capture Card Dir
        Dim CapEtc As String      'Capture Card Capture Card 예약

        Dim GumsasilPrt As String '검사실 출력종류
        Dim IhakPrt As String     '이학요법실 출력종류
        Dim XrayPrt As String     'X-ray실 출력종류
        Dim PandokPrt As String   '판독실 출력종류
        Dim MyungPrt As String    '명단 출력 종류
        Dim TonggyePrt As String  '통계 출력종류

        ''' <summary>
        ''' These Public fields are ordinary slots, identical in behaviour to the Dim fields above.
        ''' They are split into groups only by where they are declared.
        ''' </summary>
        Public Setup2 As String
        Public Setup25 As String
        Public Setup26 As String
        Public Setup27 As String
        Public Setup28 As String
        Public Setup33 As String
        Public Setup36 As String
        Public Setup37 As String

        Public Setup44 As String
        Public Setup45 As String
        Public Setup46 As String
        Public Setup47 As String
        Public Setup48 As String
        Public Setup49 As String
        Public Setup56 As String
        Public Setup57 As String
        Public Setup61 As String

        Public Setup70 As String
        Public Setup78 As String
        Public Setup82 As String

        Public Setup88 As String
        Public Setup89 As String
        Public Setup90 As String
        Public Setup99 As String
        Public Setup109 As String
        Public Setup114 As String
        Public Setup118 As String

        Public Setup135 As String
        Public Setup145 As String
        Public Setup148 As String
        Public Setup149 As String
        Public Setup151 As String
        Public Setup157 As String
        Public Setup159 As String
        Public Setup160 As String

        '과사용안함정보에서 실손보험청구(개인)로 변경함
        Public Setup169 As String
        Public Setup170 As String

        Public Setup178 As String
        Public Setup180 As String
        Public Setup181 As String
        Public Setup182 As String
        Public Setup184 As String

        'ir 제화시스템
        Public ir_use As Boolean
        Public ir_id As String
        Public ir_pwd As String
        Public ir_test As Boolean
        ''' <summary>
        ''' Returns one of two fixed endpoints depending on ir_test: True selects the test host and
        ''' False the production host. No other field changes the address.
        ''' </summary>
        Public ReadOnly Property Ir_URL_Lot As String
            Get
                If ir_test Then Return "http://is.picoit.co.kr/iris/ext/web/ocsmng/getLotList.do"
                Return "https://is.kdca.go.kr/iris/ext/web/ocsmng/getLotList.do"
            End Get
        End Property

        ''' <summary>
        ''' Boolean option slot with no logic here.
        ''' </summary>
        Public cs20_2_중복체크 As Boolean

        Public Setup211 As String
        Public Setup212 As String
        Public Setup213 As String
        Public Setup214 As String
        Public Setup215 As String
        Public Setup225 As String

        Public Setup236 As String

        Public Setup248 As String
        ''' <summary>
        ''' Setup252 is a comma list parsed by the MedicineCard properties below.
        ''' </summary>
        Public Setup252 As String '처방내역 보여주기 아는게리스트 사용여부
        Public GonghyuRepeat As Boolean

        Public UseReading As Boolean

        Public GumsaWanPatientSeen As String '검사완료환자보기

        Public JuyoKwamok As String '주요검사항목
        Public ReadingSetting As String '환자리스트판독설정
        ''' <summary>
        ''' True applies the PRN exclusion described in its comment; the switch itself has no logic
        ''' here.
        ''' </summary>
        Public DUR_PRNCheck As Boolean    'PRN 약품제외 및 항목별 적용 : True

        Public 지원데이타체크_향정마약만 As Boolean

        Public LtcEMRLoginSign As Boolean

        Public JVMOnlyJusa As Boolean
        Public JVMWeyong As Boolean

        Public DdocdocUsePC As String  '똑닥사용PC
        Public DdocdocUseSaup As String  '똑닥사용사업자
        Public UseVideoComputer As Boolean

        Public MedihomeUsePC As String   'Medihome사용PC
        Public MedihomeUseSaup As String   'Medihome사용사업자
        Public MedihomePCgubun As String

        Public nameBand_use As Boolean '명찰이미지 출력
        Public nameBand_method As String '전송방식
        Public nameBand_site As String '전송사이트
        Public nameBand_printer As String '프린터 선택
        Public nameBand_useWere As Boolean '와이어 사용
        ''' <summary>
        ''' Integer, so it reads 0 when unset, unlike the string nameBand fields.
        ''' </summary>
        Public nameBand_left As Integer '이미지 없을때 까지만 출력 (X) 입원 프로그램개선

        ''' <summary>
        ''' Read by TangjePrtArr, which uses it only when its first character is "Y".
        ''' </summary>
        Public tangjePrt As String '탕제 전산출력(프로시저 사용)
        Public accTypeDate As String

        Public JupsuJKDisplay As Boolean
        Public PBarcodeJupsu As Boolean
        Public PBarcodeMsg As Boolean

        ''' <summary>
        ''' YakukPrt and JusasilPrt are comma lists split by the Yakuk and Jusa properties below.
        ''' YakukPrt is also the fallback source for the tangje properties.
        ''' </summary>
        Public YakukPrt As String
        Public JusasilPrt As String

        ''' <summary>
        ''' Comma list split by HyangPrintArr.
        ''' </summary>
        Public Setup165 As String

        ''' <summary>
        ''' Same case-insensitive "Y" test as UseEngSkName, applied to Setup153. Nothing gives
        ''' False.
        ''' </summary>
        Public ReadOnly Property UseEMR As Boolean  '사용여부
            Get
                Return Me.Setup153?.ToUpper = "Y"
            End Get
        End Property

        ''' <summary>
        ''' Two conditions must both hold. Setup70 must equal "Y" exactly; here the test is
        ''' case-sensitive, unlike UseEMR. The first character of Setup219 must be "2". Left returns
        ''' "" for Nothing, so an unset Setup219 gives False. Example: Setup70 "Y" with Setup219
        ''' "2,..." gives True, and Setup70 "y" gives False.
        ''' </summary>
        Public ReadOnly Property UseSmsItinT As Boolean
            Get
                Return Me.Setup70 = "Y" AndAlso Left(Me.Setup219, 1) = "2"
            End Get

        End Property

        Public ReadOnly Property IsPickupSend As Boolean
            Get
                ' Uses And, not AndAlso, so both sides are always evaluated. The result is True
                ' when Setup206 upper-cases to "Y" and Setup177 trims to exactly "P". Example:
                ' Setup206 "y" with Setup177 " P " gives True.
                Return UCase(Me.Setup206) = "Y" And Trim(Me.Setup177) = "P"
            End Get
        End Property

        ''' <summary>
        ''' Uses tangjePrt when it starts with "Y" and otherwise falls back to YakukPrt, so the
        ''' tangje properties use the pharmacy print settings when tangje printing is not enabled.
        ''' Left returns "" for Nothing, so an unset tangjePrt also falls back. VB's Split returns a
        ''' single "" element for Nothing or empty input. The array is rebuilt on every read.
        ''' </summary>
        Public ReadOnly Property TangjePrtArr As String()
            Get
                Return Split(If(Left(tangjePrt, 1) = "Y", tangjePrt, YakukPrt), ",")
            End Get
        End Property
        ''' <summary>
        ''' Field 0 must be exactly "Y". Example: tangjePrt "Yes,F1,P1" passes the first-character
        ''' test, but field 0 is "Yes", so the result is False. Example: tangjePrt "N" with YakukPrt
        ''' "Y,F2,P2" gives True, with Form "F2" and Printer "P2".
        ''' </summary>
        Public ReadOnly Property TangjePrt_Use As Boolean
            Get
                Return TangjePrtArr.get(0) = "Y"
            End Get
        End Property
        Public ReadOnly Property TangjePrt_Form As String
            Get
                ' Field 1, trimmed. The ?. means a Nothing element yields Nothing instead of
                ' throwing on Trim.
                Return TangjePrtArr.get(1)?.Trim
            End Get
        End Property
        Public ReadOnly Property TangjePrt_Printer As String
            Get
                ' Field 2, trimmed the same way as the form name.
                Return TangjePrtArr.get(2)?.Trim
            End Get
        End Property

        ''' <summary>
        ''' Splits YakukPrt into the comma fields read by the four YakukPrint properties: 0 InTrue,
        ''' 1 InForm, 2 Printer and 3 Weibgu. It is rebuilt on every read, so a change to YakukPrt
        ''' shows at once.
        ''' </summary>
        Private ReadOnly Property YakukPrintArr As String()
            Get
                Return Split(YakukPrt, ",")
            End Get
        End Property
        Public ReadOnly Property YakukPrint_InTrue As String
            Get
                ' Returned untrimmed. Spaces around the commas stay in this value and in InForm
                ' and Weibgu; only the printer name is trimmed.
                Return YakukPrintArr.get(0)
            End Get
        End Property
        Public ReadOnly Property YakukPrint_InForm As String
            Get
                Return YakukPrintArr.get(1)
            End Get
        End Property
        Public ReadOnly Property YakukPrint_Printer As String
            Get
                ' Only the printer field is trimmed. Example: "Y, F1 , P1 ,X" gives InForm " F1 ",
                ' Printer "P1" and Weibgu "X".
                Return Trim(YakukPrintArr.get(2))
            End Get
        End Property
        Public ReadOnly Property YakukPrint_Weibgu As String
            Get
                Return YakukPrintArr.get(3)
            End Get
        End Property

        ''' <summary>
        ''' Same four-field layout as YakukPrintArr, taken from JusasilPrt: 0 InTrue, 1 InForm, 2
        ''' Printer (trimmed) and 3 Weibgu.
        ''' </summary>
        Private ReadOnly Property JusaPrintArr As String()
            Get
                Return Split(JusasilPrt, ",")
            End Get
        End Property
        Public ReadOnly Property JusaPrint_InTrue As String
            Get
                Return JusaPrintArr.get(0)
            End Get
        End Property
        Public ReadOnly Property JusaPrint_InForm As String
            Get
                Return JusaPrintArr.get(1)
            End Get
        End Property
        Public ReadOnly Property JusaPrint_Printer As String
            Get
                Return Trim(JusaPrintArr.get(2))
            End Get
        End Property
        Public ReadOnly Property JusaPrint_Weibgu As String
            Get
                Return JusaPrintArr.get(3)
            End Get
        End Property

        ''' <summary>
        ''' Splits Setup165. Here the printer is field 3 and Weibgu field 4, and no property reads
        ''' field 2. Example: "Y,F,x,P,W" gives Printer "P" and Weibgu "W".
        ''' </summary>
        Private ReadOnly Property HyangPrintArr As String()
            Get
                Return Split(Setup165, ",")
            End Get
        End Property
        Public ReadOnly Property HyPrint_InTrue As String
            Get
                Return HyangPrintArr.get(0)
            End Get
        End Property
        Public ReadOnly Property HyPrint_InForm As String
            Get
                Return HyangPrintArr.get(1)
            End Get
        End Property
        Public ReadOnly Property HyPrint_Printer As String
            Get
                ' Field 3, not 2, unlike the Yakuk and Jusa printers; keep this index if the
                ' Setup165 layout is edited.
                Return Trim(HyangPrintArr.get(3))
            End Get
        End Property
        Public ReadOnly Property HyPrint_Weibgu As String
            Get
                Return HyangPrintArr.get(4)
            End Get
        End Property

        ''' <summary>
        ''' Splits Setup233 with the same index layout as HyangPrintArr: 0 InTrue, 1 InForm, 3
        ''' Printer (trimmed) and 4 Weibgu.
        ''' </summary>
        Private ReadOnly Property DrugPrintArr As String()
            Get
                Return Split(Setup233, ",")
            End Get
        End Property
        Public ReadOnly Property DrugPrint_InTrue As String
            Get
                Return DrugPrintArr.get(0)
            End Get
        End Property
        Public ReadOnly Property DrugPrint_InForm As String
            Get
                Return DrugPrintArr.get(1)
            End Get
        End Property
        Public ReadOnly Property DrugPrint_Printer As String
            Get
                Return Trim(DrugPrintArr.get(3))
            End Get
        End Property
        Public ReadOnly Property DrugPrint_Weibgu As String
            Get
                Return DrugPrintArr.get(4)
            End Get
        End Property

        ''' <summary>
        ''' Calls String.Split on Setup225 directly, not VB's Split function, so Setup225 must be
        ''' assigned before this is read or the call throws. Field 5 must be exactly "Y". Example:
        ''' "a,b,c,d, PRN1 ,Y" gives True.
        ''' </summary>
        Public ReadOnly Property DisplayBarcodeTime As Boolean
            Get
                Return Setup225.Split(","c).get(5) = "Y"
            End Get
        End Property
        Public ReadOnly Property SuakBarCodePrinter As String
            Get
                ' Field 4 of Setup225, trimmed. Using the example above, the result is "PRN1".
                ' Setup225 must be non-Nothing here too.
                Return Trim(Setup225.Split(","c).get(4))
            End Get
        End Property

        ''' <summary>
        ''' The four MedicineCard properties read fields 0 to 3 of Setup252, each trimmed. They use
        ''' String.Split, so Setup252 must be assigned. Example: "Y, F , 2 , P" gives Use "Y", Form
        ''' "F", Maesu "2" and Printer "P".
        ''' </summary>
        Public ReadOnly Property MedicineCardUse As String
            Get
                Return Trim(Me.Setup252.Split(","c).get(0))
            End Get
        End Property
        Public ReadOnly Property MedicineCardForm As String
            Get
                Return Trim(Me.Setup252.Split(","c).get(1))
            End Get
        End Property
        Public ReadOnly Property MedicineCardMaesu As String
            Get
                ' Returned as a string; callers that need a count must convert it themselves.
                Return Trim(Me.Setup252.Split(","c).get(2))
            End Get
        End Property
        Public ReadOnly Property MedicineCardPrinter As String
            Get
                Return Trim(Me.Setup252.Split(","c).get(3))
            End Get
        End Property

        '픽업환자바코드사용여부
        Public ReadOnly Property UsePatientBarcodePrint As Boolean
            Get
                ' Unlike every other flag here, this reads the INI through the shared lazy reader
                ' (section "0002", key "31") on each get. The result follows the file, not any
                ' field of this record. Only the first character counts, and the test ignores
                ' case: "yes" gives True.
                Dim value As String = Left(_iniLazy.Value.Read("0002", "31"), 1)
                Return value?.ToUpper = "Y"
            End Get
        End Property

        '과사용안함정보에서 수납등록,픽업비해제(개인)으로 변경함
        Public Setup233 As String
        Public JungmyungPrt As String
        Public Setup18 As String
        Public Setup74 As String
        Public Setup76 As String
        Public Setup80 As String
        Public Setup81 As String
        Public Setup189 As String
        Public Setup200 As String
        Public Setup201 As String
        Public Setup216 As String
        Public Setup217 As String
        Public Setup224 As String
        Public Setup226 As String
        '마약류투약내역조회(실행파일사용)
        Public Setup251 As String
        Public Setup253 As String

        ''' <summary>
        ''' Setup254 through Setup500 are plain reserve slots. No property in this structure reads
        ''' them.
        ''' </summary>
        Public Setup254 As String
        Public Setup255 As String
        Public Setup256 As String
        Public Setup257 As String
        Public Setup258 As String
        Public Setup259 As String
        Public Setup260 As String
        Public Setup261 As String
        Public Setup262 As String
        Public Setup263 As String
        Public Setup264 As String
        Public Setup265 As String
        Public Setup266 As String
        Public Setup267 As String
        Public Setup268 As String
        Public Setup269 As String
        Public Setup270 As String
        Public Setup271 As String
        Public Setup272 As String
        Public Setup273 As String
        Public Setup274 As String
        Public Setup275 As String
        Public Setup276 As String
        Public Setup277 As String
        Public Setup278 As String
        Public Setup279 As String
        Public Setup280 As String
        Public Setup281 As String
        Public Setup282 As String
        Public Setup283 As String
        Public Setup284 As String
        Public Setup285 As String
        Public Setup286 As String
        Public Setup287 As String
        Public Setup288 As String
        Public Setup289 As String
        Public Setup290 As String
        Public Setup291 As String
        Public Setup292 As String
        Public Setup293 As String
        Public Setup294 As String
        Public Setup295 As String
        Public Setup296 As String
        Public Setup297 As String
        Public Setup298 As String
        Public Setup299 As String
        Public Setup300 As String
        Public Setup301 As String
        Public Setup302 As String
        Public Setup303 As String
        Public Setup304 As String
        Public Setup305 As String
        Public Setup306 As String
        Public Setup307 As String
        Public Setup308 As String
        Public Setup309 As String
        Public Setup310 As String
        Public Setup311 As String
        Public Setup312 As String
        Public Setup313 As String
        Public Setup314 As String
        Public Setup315 As String
        Public Setup316 As String
        Public Setup317 As String
        Public Setup318 As String
        Public Setup319 As String
        Public Setup320 As String
        Public Setup321 As String
        Public Setup322 As String
        Public Setup323 As String
        Public Setup324 As String
        Public Setup325 As String
        Public Setup326 As String
        Public Setup327 As String
        Public Setup328 As String
        Public Setup329 As String
        Public Setup330 As String
        Public Setup331 As String
        Public Setup332 As String
        Public Setup333 As String
        Public Setup334 As String
        Public Setup335 As String
        Public Setup336 As String
        Public Setup337 As String
        Public Setup338 As String
        Public Setup339 As String
        Public Setup340 As String
        Public Setup341 As String
        Public Setup342 As String
        Public Setup343 As String
        Public Setup344 As String
        Public Setup345 As String
        Public Setup346 As String
        Public Setup347 As String
        Public Setup348 As String
        Public Setup349 As String
        Public Setup350 As String
        Public Setup351 As String
        Public Setup352 As String
        Public Setup353 As String
        Public Setup354 As String
        Public Setup355 As String
        Public Setup356 As String
        Public Setup357 As String
        Public Setup358 As String
        Public Setup359 As String
        Public Setup360 As String
        Public Setup361 As String
        Public Setup362 As String
        Public Setup363 As String
        Public Setup364 As String
        Public Setup365 As String
        Public Setup366 As String
        Public Setup367 As String
        Public Setup368 As String
        Public Setup369 As String
        Public Setup370 As String
        Public Setup371 As String
        Public Setup372 As String
        Public Setup373 As String
        Public Setup374 As String
        Public Setup375 As String
        Public Setup376 As String
        Public Setup377 As String
        Public Setup378 As String
        Public Setup379 As String
        Public Setup380 As String
        Public Setup381 As String
        Public Setup382 As String
        Public Setup383 As String
        Public Setup384 As String
        Public Setup385 As String
        Public Setup386 As String
        Public Setup387 As String
        Public Setup388 As String
        Public Setup389 As String
        Public Setup390 As String
        Public Setup391 As String
        Public Setup392 As String
        Public Setup393 As String
        Public Setup394 As String
        Public Setup395 As String
        Public Setup396 As String
        Public Setup397 As String
        Public Setup398 As String
        Public Setup399 As String
        Public Setup400 As String
        Public Setup401 As String
        Public Setup402 As String
        Public Setup403 As String
        Public Setup404 As String
        Public Setup405 As String
        Public Setup406 As String
        Public Setup407 As String
        Public Setup408 As String
        Public Setup409 As String
        Public Setup410 As String
        Public Setup411 As String
        Public Setup412 As String
        Public Setup413 As String
        Public Setup414 As String
        Public Setup415 As String
        Public Setup416 As String
        Public Setup417 As String
        Public Setup418 As String
        Public Setup419 As String
        Public Setup420 As String
        Public Setup421 As String
        Public Setup422 As String
        Public Setup423 As String
        Public Setup424 As String
        Public Setup425 As String
        Public Setup426 As String
        Public Setup427 As String
        Public Setup428 As String
        Public Setup429 As String
        Public Setup430 As String
        Public Setup431 As String
        Public Setup432 As String
        Public Setup433 As String
        Public Setup434 As String
        Public Setup435 As String
        Public Setup436 As String
        Public Setup437 As String
        Public Setup438 As String
        Public Setup439 As String
        Public Setup440 As String
        Public Setup441 As String
        Public Setup442 As String
        Public Setup443 As String
        Public Setup444 As String
        Public Setup445 As String
        Public Setup446 As String
        Public Setup447 As String
        Public Setup448 As String
        Public Setup449 As String
        Public Setup450 As String
        Public Setup451 As String
        Public Setup452 As String
        Public Setup453 As String
        Public Setup454 As String
        Public Setup455 As String
        Public Setup456 As String
        Public Setup457 As String
        Public Setup458 As String
        Public Setup459 As String
        Public Setup460 As String
        Public Setup461 As String
        Public Setup462 As String
        Public Setup463 As String
        Public Setup464 As String
        Public Setup465 As String
        Public Setup466 As String
        Public Setup467 As String
        Public Setup468 As String
        Public Setup469 As String
        Public Setup470 As String
        Public Setup471 As String
        Public Setup472 As String
        Public Setup473 As String
        Public Setup474 As String
        Public Setup475 As String
        Public Setup476 As String
        Public Setup477 As String
        Public Setup478 As String
        Public Setup479 As String
        Public Setup480 As String
        Public Setup481 As String
        Public Setup482 As String
        Public Setup483 As String
        Public Setup484 As String
        Public Setup485 As String
        Public Setup486 As String
        Public Setup487 As String
        Public Setup488 As String
        Public Setup489 As String
        Public Setup490 As String
        Public Setup491 As String
        Public Setup492 As String
        Public Setup493 As String
        Public Setup494 As String
        Public Setup495 As String
        Public Setup496 As String
        Public Setup497 As String
        Public Setup498 As String
        Public Setup499 As String
        Public Setup500 As String

        ''' <summary>
        ''' Boolean fields here default to False when a new SuRec is created.
        ''' </summary>
        Public listAscending As Boolean
        Public 환자특정정보사용여부 As Boolean
    End Structure

    '--------------------------------
    '2024 07 하반기 개발업무 개별사용할 환자정보초진차트
    Public Structure BaseListRecord
        Public FixedForm_FallGubun As String '2024 09 고정서식 낙상사정도구
        Public FixedForm_MMSEName As String  '2024 09 고정서식 MMSE명
        ''' <summary>
        ''' PStateArr and PStateColors are separate arrays; nothing here keeps their lengths equal.
        ''' </summary>
        Public PStateArr As String()
        Public PStateColors As Color()
        Public 진료실색지정 As Boolean
        ''' <summary>
        ''' Fallback item set returned by 초진차트H when no room-specific entry applies.
        ''' </summary>
        Public 초진차트항목 As FirstChartHangMok
        Public 초진차트항목순서 As FirstChartHangMokNum '초진차트순서
        ''' <summary>
        ''' Room-specific item sets keyed by room string. It must be assigned before 초진차트H is read
        ''' with a non-empty room.
        ''' </summary>
        Public 초진차트진료실 As Dictionary(Of String, FirstChartHangMok)
        Public 진료실로딩표시X As Boolean
        Public 전송간호기록 As Boolean
        Public 채혈시검체크 As Boolean
        Public EMR뷰어 As EMRViewer '2024 듀얼 개발
        Public EMR서식 As EMRForm
        Public 병동 As Ward
        Public 지원실 As Jiwon
        Public 접수실 As Jupsu
        Public 검안실 As OptoMetry
        Public 검진실 As Exam
        Public 투석실 As TooSuck
        Public 수술실 As Operation
        Public Icon As System.Drawing.Icon
        Public 진료실 As Jinchal
        Public 실손보험청구 As ClaimInsurance
        Public 공통서식사용여부 As CfUseForm ' 2024 09 공통서식 사용여부
        Public 똑닥사용 As DdocdocUse
        Public 메세지 As Message ' 2024 09 환경설정 >환경설정(기타) >메세지
        ''' <summary>
        ''' Several members below reuse Deadline, which holds only a 사용 flag. Each member is still
        ''' its own independent on/off switch.
        ''' </summary>
        Public 마감 As Deadline
        Public 수납마감 As Deadline
        Public 청구마감 As Deadline
        Public 영수증기간 As Deadline
        Public 전체 As ALL
        Public 정신과 As Psy
        Public CardBase As Deadline
        Public EMR인증 As EMRCertification
        Public 기간 As TermSetting
        Public 제증명 As CertificateForm
        Public consultDB As ConsultDBStruct
        ''' <summary>
        ''' Integer option, so it reads 0 until loaded.
        ''' </summary>
        Public bsCodeDisp As Integer '2024 11 수가코드 0,1,2
        Public 최대일투 As Deadline
        Public 간식비 As HSMP
        Public 출력 As PrintSettings
        Public 첩약건보 As 첩약건강보험
        Public MediTong As MediTongStruct
        Public 코로나19선별급여포함 As Deadline
        Public 코로나19비급여포함 As Deadline
        ''' <summary>
        ''' A class, not a structure. It stays Nothing until an instance is assigned, and every copy
        ''' of the record points to the same instance.
        ''' </summary>
        Public 기타 As 기타Class
        Public 개인정보동의 As PIC '2024 07 개인정보동의
        Public 점검표작성기준 As Deadline
        Public 고혈압당뇨병 As 고혈압당뇨병Struct
        ''' <summary>
        ''' Array of PDS entries. It is Nothing until filled, and its length is set where it is
        ''' loaded.
        ''' </summary>
        Public 마약류투약내역조회 As PDS()
        Public 마약류투약내역사용여부 As PDSUSE
        Public 퇴원심사 As 퇴원심사Structure
        Public B2n As B2NStrcut
        Public 수액항목용법적용 As Deadline
        Public 공통항목 As CommonItem
        Public 감염병자동신고 As AutoInfectReport  ' 2024 09 환경설정
        Public SocketDaemon As SocketDaemonStruct
        Public Ai As AiSetting
        Public 기초검사항목 As KichoGumsa()
        ''' <summary>
        ''' The type is qualified with clsVarSetup because, inside this structure, the bare name
        ''' would resolve to this field, which has the same name.
        ''' </summary>
        Public 수납등록픽업비해제 As clsVarSetup.수납등록픽업비해제
        ''' <summary>
        ''' VitalGraphChk is declared at class level, not nested here, so it is used without
        ''' qualification.
        ''' </summary>
        Public 바이탈그래프 As VitalGraphChk

        ''' <summary>
        ''' If Jinchal is empty, or is not a key of 초진차트진료실, returns 초진차트항목. OrElse means the
        ''' dictionary is not touched for an empty Jinchal, so it only needs to be assigned when a
        ''' room is passed. Example: a room missing from the dictionary gets the general set.
        ''' </summary>
        Public ReadOnly Property 초진차트H(Optional Jinchal As String = "") As FirstChartHangMok
            Get
                Dim hangMok As New FirstChartHangMok
                If Jinchal = "" OrElse Not 초진차트진료실.TryGetValue(Jinchal, hangMok) Then
                    hangMok = 초진차트항목
                End If
                Return hangMok
            End Get
        End Property
        ''' <summary>
        ''' Returns a new VitalStandard on each read, with every field Nothing. Nothing is stored,
        ''' so values set on the returned copy are not kept.
        ''' </summary>
        Public ReadOnly Property 바이탈사인표준치 As VitalStandard
            Get
                Return New VitalStandard
            End Get
        End Property

        ''' <summary>
        ''' Each vital sign has a Max and Min pair kept as strings. Comparing a reading against a
        ''' range requires parsing both on the caller's side.
        ''' </summary>
        Public Structure VitalStandard ' VitalSign 표준치 값 보관
            Public BloodPressureHighMax As String
            Public BloodPressureHighMin As String
            Public BloodPressureLowMax As String
            Public BloodPressureLowMin As String
            Public PulseMax As String
            Public PulseMin As String
            Public RespirationMax As String
            Public RespirationMin As String
            Public WeightMax As String
            Public WeightMin As String
            Public HeightMax As String
            Public HeightMin As String
            Public BodyTempMax As String
            Public BodyTempMin As String
            Public BMIMax As String
            Public BMIMin As String
            Public BSTMax As String
            Public BSTMin As String
            Public SPO2Max As String
            Public SPO2Min As String
            Public InTakeMax As String
            Public InTakeMin As String
            Public UrineMax As String
            Public UrineMin As String
            Public StoolsMax As String
            Public StoolsMin As String
            Public TotalFluidsMax As String
            Public TotalFluidsMin As String
            Public BloodMax As String
            Public BloodMin As String
            Public AspirationMax As String
            Public AspirationMin As String
            Public DrainageMax As String
            Public DrainageMin As String
            Public VomitusMax As String
            Public VomitusMin As String
        End Structure

        '2024 08 기초검사 최대,최소 색상 표시
        Public Structure KichoGumsa
            Public Dup As Integer
            Public Myung As String
            Public MaximumValue As String
            Public MinimumValue As String
            Public ColorOp As String
        End Structure

        ''' <summary>
        ''' Ten strings declared on one line, one per first-visit chart item.
        ''' </summary>
        Public Structure FirstChartHangMok
            Public CC, PI, PHx, SHx, FHx, ROS, PLAN, Se, Lab, Diag As String
        End Structure
        ''' <summary>
        ''' Integers matching the item names with a Num suffix. They default to 0, so unset orders
        ''' tie.
        ''' </summary>
        Public Structure FirstChartHangMokNum '초진차트순서
            Dim CCNum As Integer
            Dim PINum As Integer
            Dim PHxNum As Integer
            Dim SHxNum As Integer
            Dim FHxNum As Integer
            Dim ROSNum As Integer
            Dim PLANNum As Integer
            Dim SeNum As Integer
            Dim LabNum As Integer
            Dim DiagNum As Integer
        End Structure

        '2024 09 하반기 작업시 개인별로 사용할 설정값--------------------
        Public Structure EMRViewer
            Dim 기본조회기간_외래 As String
            Dim WeDays As Integer
            Dim 기본조회기간_입원 As String
            Dim IbDays As Integer
        End Structure
        '--환자정보(정신과 외래) ------------------------------------------
        Public Structure Psy
            ''' <summary>
            ''' Integer, not Boolean, so its values are not limited to two.
            ''' </summary>
            Dim notUseAutoProgress As Integer
            Dim 모니터링간호기록전송 As Boolean
            Dim 입력구분 As String
        End Structure
        '--진단리스트 수정-------------------------------------------------
        Public Structure PIC
            Dim 서면수취 As Boolean
        End Structure
        ' 2024 09 고정서식 사용여부 전체 및 추가로 사용할 서식 
        Public Structure CfUseForm
            Public cfUse As String '고정서식 0:낙상위험도평가도구 1:낙상사고발생보고서 2:욕창위험도평가기록지
            '3:통증평가기록지 4:MMSE 5:GDS 6:CDR 7:중증도판정도구
            Public cfAddForm() As String
            Public cfAddUse() As String '사용할 추가서식
            Public cfAddNum() As Integer ''0:서식번호 1:번들사용 2:대체서식번호/ 현재는 1,2 만 사용-편집용
            Public cfSignPadUse As String
            Public cfMMSEMuhak As String
            ''' <summary>
            ''' Split with no delimiter splits on spaces. A blank or Nothing cfUse returns True, so
            ''' every form is on when the setting is empty. Otherwise a slot must be exactly "1",
            ''' and an index past the end returns False. Example: "1 0 1" enables indexes 0 and 2
            ''' and disables 1 and 3 to 7.
            ''' </summary>
            Private Function UseCheck(index As Integer) As Boolean
                If Me.cfUse?.Trim = "" Then Return True
                Dim cfUses As String() = Split(Me.cfUse)
                If cfUses.Length > index Then
                    Return cfUses(index) = "1"
                Else
                    Return False
                End If
            End Function
            ''' <summary>
            ''' Each Use property below passes its fixed slot to UseCheck: index 0 here, up to 7 for
            ''' Use중증도판정도구.
            ''' </summary>
            Public ReadOnly Property Use낙상위험도평가도구 As Boolean
                Get
                    Return UseCheck(0)
                End Get
            End Property
            Public ReadOnly Property Use낙상사고발생보고서 As Boolean
                Get
                    Return UseCheck(1)
                End Get
            End Property
            Public ReadOnly Property Use욕창위험도평가기록지 As Boolean
                Get
                    Return UseCheck(2)
                End Get
            End Property
            Public ReadOnly Property Use통증평가기록지 As Boolean
                Get
                    Return UseCheck(3)
                End Get
            End Property
            ''' <summary>
            ''' Slot 4 of cfUse. This is separate storage from the UseMMSE Boolean field in SuRec.
            ''' </summary>
            Public ReadOnly Property UseMMSE As Boolean
                Get
                    Return UseCheck(4)
                End Get
            End Property
            Public ReadOnly Property UseGDS As Boolean
                Get
                    Return UseCheck(5)
                End Get
            End Property
            Public ReadOnly Property UseCDR As Boolean
                Get
                    Return UseCheck(6)
                End Get
            End Property
            Public ReadOnly Property Use중증도판정도구 As Boolean
                Get
                    Return UseCheck(7)
                End Get
            End Property
        End Structure

        '2024 09 지원실폼뷰어
        Public Structure OptoMetry
            Public 항목 As Dictionary(Of Integer, String)
            ''' <summary>
            ''' Backing dictionary for 검사종류. Its Count is read directly, so it must be assigned
            ''' before the getter runs with newAdd = False.
            ''' </summary>
            Private _검사종류 As Dictionary(Of Integer, String)

            Public forumViewer As sForumViewer

            ''' <summary>
            ''' Two credential strings; Use reports whether both are present.
            ''' </summary>
            Public Structure sForumViewer
                Public id As String
                Public pwd As String
                Public ReadOnly Property Use As Boolean
                    Get
                        ' VB's = treats Nothing as "", so either part being Nothing or empty makes
                        ' Use False.
                        Return Not id = "" AndAlso Not pwd = ""
                    End Get
                End Property
            End Structure
            Public 주요과목저장 As Boolean '주요과목 K 저장
            Public 안과검사환자연동 As Boolean
            Public 변경알림메세지X As Boolean
            Public AVIS안구이미지 As Boolean
            Public 검안실워크리스트전송사용 As Boolean '검안실 연동메시지 사용

            ''' <summary>
            ''' With newAdd = False and an empty backing dictionary, returns a default set of five
            ''' exam types. With newAdd = True, returns the stored dictionary even if it is empty,
            ''' so callers can add to it.
            ''' </summary>
            Public Property 검사종류(Optional newAdd As Boolean = False) As Dictionary(Of Integer, String)
                Get
                    If newAdd = False AndAlso _검사종류.Count = 0 Then
                        ' Built fresh on every read and not saved into _검사종류, so entries added to
                        ' this default set are lost on the next read.
                        Return New Dictionary(Of Integer, String) From {{ExamType.AR, "ar"}, {ExamType.MR, "mr"}, {ExamType.CR, "cr"}, {ExamType.CMR, "cmr"}, {ExamType.OR, "or"}}
                    End If
                    Return _검사종류
                End Get
                Set(value As Dictionary(Of Integer, String))
                    _검사종류 = value
                End Set
            End Property
        End Structure

        '2024 09 셋업정리 마약류투약내역조회
        Public Structure PDS
            Public IP주소 As String
            Public 컴퓨터명 As String
            Public 인증키 As String
            Public 사업자 As String
            Public 암호화키 As String
            Public Test As String
        End Structure
        Public Structure PDSUSE
            ''' <summary>
            ''' Negative flag: False, the default, means the feature is in use.
            ''' </summary>
            Public NoUse As Boolean
        End Structure

        Public Structure 퇴원심사Structure
            Public 사용 As Boolean '퇴원심사 사용
            Public 청구자료이동안함 As Boolean
            Public 마감사용 As Boolean '청구마감에 따른 환자리스트 조회시 마감표시

            ''' <summary>
            ''' Sets all three flags to False, the same values a new structure already has. Useful
            ''' for resetting a reused instance.
            ''' </summary>
            Public Sub Initialize()
                사용 = False
                청구자료이동안함 = False
                마감사용 = False
            End Sub
        End Structure

        Public Structure Jupsu
            Public 예약구분 As String
            Public 예약인원 As String
            Public 예약현황시간간격 As String
            Public 보훈아이디 As String
            Public 보훈패스워드 As String
            Public 접수구분 As JupsuGubun
            Public certCode As String '사용자인증서코드
            Public certPwd As String '사용자인증서암호

            ''' <summary>
            ''' 사용 turns the option on, and list is Nothing until assigned, even when 사용 is True.
            ''' </summary>
            Public Structure JupsuGubun
                Public 사용 As Boolean
                Public list As List(Of String)
            End Structure
        End Structure

        Public Structure B2NStrcut
            Public Use As Boolean '통계 >B2N자료 사용
            Public CreatePrev3MonthsVw As Boolean
        End Structure

        Public Structure ALL
            Public 수가영문명칭사용 As Boolean
        End Structure

        Public Structure AiSetting
            Public 사용안함 As Boolean
        End Structure

        Public Structure AutoInfectReport
            Public 토큰ID As String
            Public 토큰PW As String
        End Structure

        Public Structure SocketDaemonStruct
            Public Computer As String
            Public UseTClick As Boolean
            ''' <summary>
            ''' Declared without As, so callers receive Object. Compares Computer with the machine
            ''' name after lower-casing both. An unset Computer yields Nothing and compares as "",
            ''' so it is False unless the name is also empty.
            ''' </summary>
            Public ReadOnly Property IsDaemonComputer
                Get
                    Return Me.Computer?.ToLower = My.Computer.Name?.ToLower
                End Get
            End Property
        End Structure

        Public Structure MediTongStruct
            Public 사용 As Boolean
            Public QpisUri As String
            Public QpisOfficeCode As String
        End Structure

        Public Structure CommonItem
            Public 프로그램권한체크 As Boolean '프로그램 권한체크여부 (버튼비활성화)
        End Structure

        Public Structure ConsultDBStruct
            Public 사용 As Boolean
            Public DemonConputer As String 'Demon컴퓨터
        End Structure

        '2024 11 간식비 완료환자 색상
        Public Structure HSMP
            Public 완료환자체크 As Boolean
        End Structure

        '2024 11 진찰노트
        Public Structure Jinchal
            Public 환자수표시안함 As Boolean
            Public 타과선택 As Boolean
            Public 약수가조회_외래원내체크 As Boolean
            Public 약수가조회_원내체크해제 As Boolean
            Public 달력색상표시 As Boolean
            Public 달력색상항상표시 As Boolean
            Public 이전입원으로저장 As Boolean
            Public 과거력_묶음그대로 As Boolean
            Public 과거력_명칭그대로 As Boolean
            Public 통계메뉴사용 As Boolean
            ''' <summary>
            ''' Integer day count, 0 when unset.
            ''' </summary>
            Public PRN종료일수 As Integer
            ''' <summary>
            ''' Dictionary reference: Nothing until assigned, and shared by every copy of the
            ''' Jinchal structure.
            ''' </summary>
            Public dic처방내역구분 As Dictionary(Of Integer, String)
            Public 산정특례특정기호X As Boolean
            Public 지원실처리여부체크안함 As Boolean
            Public 묶음중지약수가알림 As Boolean
            Public NoMsg_정맥수액 As Boolean
            Public 입원전체탭전체환자조회 As Boolean
            Public 과거력반복총투유지 As Boolean
            Public 입원구분격리 As Boolean
            Public 재저장시접수현재시간 As Boolean
            Public 다른부서저장체크 As Boolean
            Public 과거력스프레드 As Boolean
            Public 영아나이표시월일 As Boolean
            Public 전체증상제외 As Boolean
        End Structure

        ''' <summary>
        ''' Reference type. The field initializers run on New, so a new instance has Red for the
        ''' consult-complete colour and False for the eligibility alert.
        ''' </summary>
        Public Class 기타Class
            Private _consult완료색상 As Color = Color.Red
            Public Property Consult완료색상 As Color
                Get
                    Return _consult완료색상
                End Get
                Set(value As Color)
                    _consult완료색상 = value
                End Set
            End Property
            Public Property Use자격확인환자알림 As Boolean = False
        End Class

        Public Structure 고혈압당뇨병Struct
            Public 사용 As Boolean
            Public 혈압위치1 As Integer
            Public 혈압위치2 As Integer
            Public Sub Initialize()
                사용 = False
                혈압위치1 = 0
                혈압위치2 = 0
            End Sub
        End Structure

        Public Structure TermSetting
            Private _치매검사결과_개월 As Integer
            ''' <summary>
            ''' Day offset used by 퇴원후Ymd. It may be negative to reach back in time.
            ''' </summary>
            Public Property 퇴원후기간_일 As Integer
            Public ReadOnly Property 퇴원후Ymd As String
                Get
                    ' Adds 퇴원후기간_일 days to the current local time and formats the result as an
                    ' eight-digit yyyyMMdd string. Example: -30 gives the date 30 days before
                    ' today, and 0 gives today. The result changes with the clock on each read.
                    Return String.Format("{0:yyyyMMdd}", DateTime.Now.AddDays(퇴원후기간_일))
                End Get
            End Property
            Public Property 치매검사결과_개월 As Integer
                Get
                    ' Zero or negative stored values read as 6 months. An unset structure
                    ' therefore reports 6, and setting 0 cannot turn the period off.
                    If _치매검사결과_개월 > 0 Then Return _치매검사결과_개월
                    Return 6
                End Get
                Set(value As Integer)
                    _치매검사결과_개월 = value
                End Set
            End Property
        End Structure

        Public Structure 첩약건강보험
            Public 사용 As Boolean
        End Structure

        Public Structure Ward
            Public 채혈바코드만출력 As Boolean
            Public 간호시간순서NDE As Boolean
            Public 정렬기준시간 As Boolean
            Public 수술일자표시 As Boolean
            Public 바코드외용출력 As Boolean '외용약출력
            Public kardex이전과거력보기 As Boolean
            Public 간호묶음스테이션적용 As Boolean
            Public 간호묶음세트사용 As Boolean
            ''' <summary>
            ''' Built new on each read. Keys "01" to "15" map to "항코드" and the named order kinds map
            ''' to "기타". Changes to the result are not kept.
            ''' </summary>
            Public ReadOnly Property GetBaseDict_처방순서 As Dictionary(Of String, String)
                Get
                    Return New Dictionary(Of String, String) From {{"01", "항코드"}, {"02", "항코드"}, {"03", "항코드"}, {"04", "항코드"}, {"05", "항코드"}, {"06", "항코드"}, {"07", "항코드"}, {"08", "항코드"}, {"09", "항코드"}, {"10", "항코드"}, {"11", "항코드"}, {"12", "항코드"}, {"13", "항코드"}, {"14", "항코드"}, {"15", "항코드"}, {"투석실처방", "기타"}, {"수술실처방", "기타"}, {"퇴원약", "기타"}, {"지시오더", "기타"}, {"지참약", "기타"}, {"DC처방", "기타"}, {"감량처방", "기타"}}
                End Get
            End Property
            Public Structure 신병동처방순서
                Dim Gubun As String
                Dim Index As Integer '순서
            End Structure
            ''' <summary>
            ''' Maps an order-kind key to its group and position. It must be assigned before
            ''' GetIndex_처방순서 is called.
            ''' </summary>
            Public 처방순서 As Dictionary(Of String, 신병동처방순서)
            ''' <summary>
            ''' Returns the stored Index for the key, or -1 when the key is absent. Example: a key
            ''' not in 처방순서 gives -1, so callers can sort unknown kinds apart.
            ''' </summary>
            Public Function GetIndex_처방순서(key As String) As Integer
                Dim 병동처방순서 As New 신병동처방순서
                Dim result As Integer
                If 처방순서.TryGetValue(key, 병동처방순서) Then
                    result = 병동처방순서.Index
                Else
                    result = -1
                End If
                Return result
            End Function
            Public WorkList전체검사코드 As Boolean  '21 03 스프레드용 워크리스트에서 전체검사코드 사용 여부.
            Public 병동퇴원 As Boolean
            Public 지시오더액팅 As Boolean '진료퇴원처치시 일괄액팅수행
            Public 병동부터퇴원진행 As Boolean
            Public 용법액팅기본시간적용 As Boolean '1.무조건 09:00 2.24.8.1-1 이후 용법 첫 투약시간
        End Structure

        ''' <summary>
        ''' Several fields hold slash-delimited parts that the properties below take apart:
        ''' CIcorpName, CIip and CIport. VB's Split returns a single "" for Nothing, so an unset
        ''' field yields "" from the string properties.
        ''' </summary>
        Public Structure ClaimInsurance
            Public CIcorpName As String
            Public CIUse As String
            Public CIGWdrive As String
            Public CIip As String
            Public CIport As String
            Public ClId As String
            Public ClPw As String
            Public CIsms As String
            Public ClwaitTime As String
            Public CISocketPort As String
            Public ReadOnly Property APIUrl As String
                Get
                    ' Second slash part of CIcorpName, or "" when there is none.
                    ' ElementAtOrDefault gives Nothing beyond the end, and If replaces that with
                    ' "".
                    Return If(Split(CIcorpName, "/").ElementAtOrDefault(1), "")
                End Get
            End Property
            Public ReadOnly Property SMSGubun As String
                Get
                    ' Second slash part of CIport. Example: "COM3/1/30000" gives "1".
                    Return If(Split(CIport, "/").ElementAtOrDefault(1), "")
                End Get
            End Property
            Public ReadOnly Property Path As String
                Get
                    Return If(Split(CIip, "/").ElementAtOrDefault(0), "")
                End Get
            End Property
            Public ReadOnly Property ComPort As String
                Get
                    ' First slash part of CIport. Example: "COM3/1/30000" gives "COM3".
                    Return If(Split(CIport, "/").ElementAtOrDefault(0), "")
                End Get
            End Property
            Public ReadOnly Property IP As String
                Get
                    Return If(Split(CIip, "/").ElementAtOrDefault(1), "")
                End Get
            End Property
            Public ReadOnly Property IsIPExists As Boolean
                Get
                    ' True when CIip has a non-empty second slash part.
                    Return Not String.IsNullOrEmpty(IP)
                End Get
            End Property
            ''' <summary>
            ''' Third slash part of CIport converted with CInt, or 20101 when there are fewer than
            ''' three parts. Example: "COM3/1/30000" gives 30000, and "COM3/1" gives 20101. A
            ''' non-numeric third part makes CInt throw.
            ''' </summary>
            Public ReadOnly Property Port As Integer
                Get
                    Dim parts As String() = Split(CIport, "/")
                    Return CInt(If(parts.Length > 2 AndAlso parts(2) IsNot Nothing, parts(2), 20101))
                End Get
            End Property
            ''' <summary>
            ''' Chooses between two fixed endpoints by the second slash part of CIcorpName: "1"
            ''' selects the first and any other value the second.
            ''' </summary>
            Public ReadOnly Property Url As String
                Get
                    Dim kind As String = Split(CIcorpName, "/").get(1)
                    If kind = "1" Then Return "https://hwa.hiwebnet.com/api/v1"
                    Return "https://hwa.hiwebnet.kro.kr/api/v1"
                End Get
            End Property
        End Structure

        Public Structure DdocdocUse
            Public AccessToken As String
            Public APIUrl As String
        End Structure

        Public Structure Exam
            Public 검진사용 As Boolean
            Public 자격확인사용 As Boolean
            Public 자격확인API인증키 As String
            Public 검진기관기호 As String
            Public 포털아이디 As String
            Public 포털비밀번호 As String
            ''' <summary>
            ''' Dictionary reference that is Nothing until assigned.
            ''' </summary>
            Public API인증키 As Dictionary(Of Integer, String)
        End Structure

        Public Structure TooSuck
            Public 투석오더사용여부 As Boolean
        End Structure

        Public Structure PrintSettings
            Public 처방전전화번호출력 As Boolean
        End Structure

        Public Structure Operation
            Public 진료예약X As Boolean
        End Structure

        Public Structure Jiwon
            Public PACS구분 As String
            Public 방사선실_처리데이터만보기 As Boolean
            ''' <summary>
            ''' Nested Daegi holds one waiting-list flag per room and is copied by value with Jiwon.
            ''' </summary>
            Public 대기자 As Daegi
            Public Structure Daegi
                Public 주사실 As Boolean
                Public 물리치료실 As Boolean
                Public 투석실 As Boolean
                Public 한방물리치료실 As Boolean
                Public 한방검사실 As Boolean
                Public 침구실 As Boolean
            End Structure
            Public 출력_포트변환사용안함 As Boolean
            Public 마약향정간호사사인 As Boolean
            Public 물리치료완료 As Boolean
            Public 물리치료실타이틀 As String
            Public 검사실_결과치자동저장X As Boolean
            Public 검사실_저장시검자동체크 As Boolean
            Public 약국_삭제메세지모두전송 As Boolean
            Public 검사실_위탁검사저장리스트완료 As Boolean
            Public 물리치료실_환자리스트시간표시안함 As Boolean
            Public 물리치료실_접수시간변경사용 As Boolean
            Public 검사실_검사결과사유입력 As Boolean
            Public 검사실_결과치방향표시우측표시 As Boolean
            Public 검사실_검사완료전송X As Boolean
            Public 방사선실_촬영완료전송X As Boolean
        End Structure

        Public Structure EMRForm
            ''' <summary>
            ''' Double, so it reads 0 when unset. Callers using it as a ratio see 0 until it is
            ''' loaded.
            ''' </summary>
            Public new클릭변환높이비율 As Double
            Public tabletPC사용 As Boolean
            Public 서식등록출력시저장 As Boolean
            ''' <summary>
            ''' Integer year count or year value; it reads 0 until loaded.
            ''' </summary>
            Public 서식리스트조회년도 As Integer
            Public 작성일시표시 As Boolean
            Public Web연동동의서서명사용연동 As Boolean
        End Structure

        Public Structure Message
            Public 알림소리사용 As Boolean
            Public 경과기록알림미사용 As Boolean
        End Structure

        '경중으로 빼야할 설정 (환경설정 > 기타 > 마감(수납마감, 청구마감, 영수증기간)
        Public Structure Deadline
            Public 사용 As Boolean
        End Structure

        '2024 09 EMR 기간 설정
        Public Structure EMRCertification
            Public 사용 As Boolean
        End Structure

        Public Structure CertificateForm
            Public diagonalLine As Boolean
        End Structure

    End Structure

    ''' <summary>
    ''' Fourteen independent flags, S0 to S13, with no logic here. They are held in BaseListRecord's
    ''' 바이탈그래프.
    ''' </summary>
    Public Structure VitalGraphChk
        Public S0 As Boolean
        Public S1 As Boolean
        Public S2 As Boolean
        Public S3 As Boolean
        Public S4 As Boolean
        Public S5 As Boolean
        Public S6 As Boolean
        Public S7 As Boolean
        Public S8 As Boolean
        Public S9 As Boolean
        Public S10 As Boolean
        Public S11 As Boolean
        Public S12 As Boolean
        Public S13 As Boolean
    End Structure

    '2022.04.04 일괄정산
    '일괄정산관련 수납등록픽업비해제 사용여부 추가
    Public Structure 수납등록픽업비해제
        Public 사용 As Boolean
    End Structure

    ''' <summary>
    ''' Empty public constructor. Instances carry no state, since the class holds only nested types
    ''' and the shared lazy INI reader.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
