-- Классификатор ЕСКД (CLASSIFER.mdb): наименования классов и по таблице на класс, названной его
-- номером. CODE - четыре знака, "x" заменяет уровни ниже своего: подкласс "3xxx", группа "34xx",
-- подгруппа "345x", вид "3452". Небольшой образец.
CREATE TABLE CLASSES (
    CLASS_NUM TEXT PRIMARY KEY,
    CLASS_NAIM TEXT
);
INSERT INTO CLASSES VALUES ('25', 'Детали машин (образец)');
INSERT INTO CLASSES VALUES ('30', 'Сборочные единицы (образец)');

CREATE TABLE [25] (
    CODE TEXT PRIMARY KEY,
    DEF TEXT
);
INSERT INTO [25] VALUES ('1xxx', 'Корпусные детали');
INSERT INTO [25] VALUES ('3xxx', 'Детали - тела вращения');
INSERT INTO [25] VALUES ('31xx', 'Втулки');
INSERT INTO [25] VALUES ('34xx', 'Валы');
INSERT INTO [25] VALUES ('341x', 'Валы гладкие');
INSERT INTO [25] VALUES ('345x', 'Валы ступенчатые');
INSERT INTO [25] VALUES ('3451', 'Валы ступенчатые без пазов');
INSERT INTO [25] VALUES ('3452', 'Валы ступенчатые со шпоночным пазом');

CREATE TABLE [30] (
    CODE TEXT PRIMARY KEY,
    DEF TEXT
);
INSERT INTO [30] VALUES ('1xxx', 'Узлы');
