-- VelnoTro database: run at every start; creates what is missing and leaves data as it is.
Create Table If Not Exists Bankcode (
    Bankcode VARCHAR(15) Not Null Primary Key,
    Bankname VARCHAR(100), Bankbranch VARCHAR(100), Bankaccname VARCHAR(100), Bankaccno VARCHAR(30),
    Bankacctype VARCHAR(100), Bankaddr1 VARCHAR(100), Bankaddr2 VARCHAR(100), Banktel VARCHAR(100),
    Bankfax VARCHAR(100), Bankmail VARCHAR(100), Bankweb VARCHAR(100), Contactname VARCHAR(200),
    Filepath VARCHAR(200));

Create Table If Not Exists Rcode (
    Rcode VARCHAR(15) Not Null Primary Key,
    Rtitle VARCHAR(30), Rname VARCHAR(100), Raddr1 VARCHAR(100), Raddr2 VARCHAR(100), Rtel VARCHAR(100),
    Rfax VARCHAR(100), Rmobile VARCHAR(100), Rmail VARCHAR(100), Rweb VARCHAR(100), Contactname VARCHAR(200));

Create Table If Not Exists Acccode (
    Acccode VARCHAR(15) Not Null Primary Key,
    Accdes VARCHAR(100), Acctype VARCHAR(1));

Create Table If Not Exists Docno (
    Rcoderef VARCHAR(20), Rcoderun INTEGER,
    Personcoderef VARCHAR(20), Personcoderun INTEGER,
    Maindatadocref VARCHAR(20), Maindatadocrun INTEGER);
Insert Into Docno Select 'R', 0, 'P', 0, 'D', 0 Where Not Exists (Select * From Docno);

Create Table If Not Exists Maindata (
    Docno VARCHAR(15) Not Null Primary Key,
    Days DATE, Times VARCHAR(5), Chktype VARCHAR(1),
    Bankcode VARCHAR(15), Bankname VARCHAR(100), Bankbranch VARCHAR(100), Bankaccname VARCHAR(100),
    Bankaccno VARCHAR(30), Moneytype VARCHAR(1), Bankrecvname VARCHAR(100), Bankrecvbranch VARCHAR(100),
    Chequeday DATE, ChequeNo VARCHAR(30), Chequestatus VARCHAR(1),
    Rcode VARCHAR(15), Rtitle VARCHAR(30), Rname VARCHAR(100),
    Acccode VARCHAR(15), Accdes VARCHAR(100), Acctype VARCHAR(1), Part1 VARCHAR(200), Part2 VARCHAR(200),
    Recvmoney DECIMAL, Paymoney DECIMAL, Acpayeeonly VARCHAR(1), Addline VARCHAR(1),
    Comments VARCHAR(200), Printtype VARCHAR(2), Usercode VARCHAR(15));

Create Table If Not Exists Permission (
    Personcode VARCHAR(15), Formname VARCHAR(50),
    Canopen BOOLEAN, Canadd BOOLEAN, Canedit BOOLEAN, Candelete BOOLEAN, Canprint BOOLEAN, Candesign BOOLEAN);

Create Table If Not Exists Programlog (
    Systemevent VARCHAR(100), Formname VARCHAR(50), Refdoc VARCHAR(15), Days DATE, Times VARCHAR(5),
    Eventdata VARCHAR(1), Usercode VARCHAR(15));
