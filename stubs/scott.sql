-- Stand-in for the Oracle session's database.
ATTACH ':memory:' AS SCOTT;
CREATE TABLE SCOTT.EMP (EMPNO, ENAME);
INSERT INTO SCOTT.EMP VALUES (7369, 'SMITH'), (7499, 'ALLEN');
